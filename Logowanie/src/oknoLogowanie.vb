''' <summary>
''' Shows the frmLogowanie form, optionally inside an MDI parent, and passes it the connection
''' string. It then copies the form's user, group and logged-in state into this object's properties.
''' Set ConnectionString and FormMain before calling any run overload. Each run overload reuses the
''' single form instance fs, or rebuilds it once disposed, wires its ParamReader event, shows it
''' non-modally and copies its state at once. When the form raises ParamReader, the state is copied
''' again and ParamLoginReader is raised to this object's own subscribers, so callers should read
''' the properties in that event.
''' </summary>
Public Class oknoLogowanie
    Public Delegate Sub ReaderHandler(ByVal sender As Object, ByVal e As ReaderEventHandler)

    Public Event ParamLoginReader As ReaderHandler

    Dim WithEvents frmLogEvent As frmLogowanie
    ''' <summary>
    ''' The form instance that all run overloads show; it is replaced only after being disposed
    ''' (closed), because a disposed form cannot be shown again.
    ''' </summary>
    Dim fs As New frmLogowanie
    Dim _formMain As Object
    Dim _connectionString As String
    Dim _userName As String = ""
    Dim _userDescription As String = ""
    Dim _groupID As Integer = 0
    Dim _groupName As String = ""
    Dim _zalogowany As Boolean

    Public Property FormMain() As Object
        Get
            Return _formMain
        End Get
        Set(ByVal value As Object)
            _formMain = value
        End Set
    End Property

    Public Property zalogowany() As Boolean
        Get
            Return _zalogowany
        End Get
        Set(ByVal value As Boolean)
            _zalogowany = value
        End Set
    End Property

    Public Property GroupID() As Integer
        Get
            Return _groupID
        End Get
        Set(ByVal value As Integer)
            _groupID = value
        End Set
    End Property

    Public Property GroupName() As String
        Get
            Return _groupName
        End Get
        Set(ByVal value As String)
            _groupName = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return _userName
        End Get
        Set(ByVal value As String)
            _userName = value
        End Set
    End Property

    Public Property UserDescription() As String
        Get
            Return _userDescription
        End Get
        Set(ByVal value As String)
            _userDescription = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
        End Set
    End Property

    Public Sub run(ByVal x As Integer, ByVal y As Integer)
        If fs.IsDisposed Then fs = New frmLogowanie
        ' Removing before adding keeps a single subscription, so repeated run calls do not make
        ' the handler, and ParamLoginReader, fire several times per event.
        RemoveHandler fs.ParamReader, AddressOf frmLogEvent_ParamReader
        AddHandler fs.ParamReader, AddressOf frmLogEvent_ParamReader
        ' Manual placement lets the Left and Top values below take effect; with another
        ' StartPosition, Show would reposition the form.
        fs.StartPosition = FormStartPosition.Manual
        fs.Left = x
        fs.Top = y
        fs.ConnectionString = _connectionString
        ' FormMain must be an MDI container form or Nothing; with Nothing the form opens as a
        ' top-level window.
        fs.MdiParent = _formMain
        fs.Show()
        ' Show returns immediately, so this copies the state the form has on opening; values set
        ' after login arrive through the ParamReader handler.
        przekazZmienne()
    End Sub

    Public Sub run(ByVal par As Integer)
        If fs.IsDisposed Then fs = New frmLogowanie
        RemoveHandler fs.ParamReader, AddressOf frmLogEvent_ParamReader
        AddHandler fs.ParamReader, AddressOf frmLogEvent_ParamReader
        ' With 0 the form keeps its own Left/Top, 1 centres it on screen and 2 centres it on its
        ' parent; any other value leaves StartPosition unchanged.
        Select Case par
            Case 0
                fs.StartPosition = FormStartPosition.Manual
            Case 1
                fs.StartPosition = FormStartPosition.CenterScreen
            Case 2
                fs.StartPosition = FormStartPosition.CenterParent
        End Select
        fs.ConnectionString = _connectionString
        fs.MdiParent = _formMain
        fs.Show()
        przekazZmienne()
    End Sub

    Public Sub run()
        If fs.IsDisposed Then fs = New frmLogowanie
        RemoveHandler fs.ParamReader, AddressOf frmLogEvent_ParamReader
        AddHandler fs.ParamReader, AddressOf frmLogEvent_ParamReader
        fs.ConnectionString = _connectionString
        fs.MdiParent = _formMain
        fs.Show()
        przekazZmienne()
    End Sub

    ''' <summary>
    ''' Overwrites all five cached values from fs; it is called by every run overload and by the
    ''' ParamReader handler.
    ''' </summary>
    Public Sub przekazZmienne()
        _groupID = fs.GroupID
        _groupName = fs.GroupName
        _userName = fs.UserName
        _userDescription = fs.UserDescription
        _zalogowany = fs.zalogowany
    End Sub


    ''' <summary>
    ''' Receives fs's ParamReader through the AddHandler in run. It refreshes the cached values
    ''' first so ParamLoginReader subscribers read current properties, then forwards e's GetReader,
    ''' wrapped in a new ReaderEventHandler, with this object as sender.
    ''' </summary>
    Private Sub frmLogEvent_ParamReader(ByVal sender As Object, ByVal e As ReaderEventHandler) Handles frmLogEvent.ParamReader
        przekazZmienne()
        RaiseEvent ParamLoginReader(Me, New ReaderEventHandler(AddressOf e.GetReader))
    End Sub

End Class
