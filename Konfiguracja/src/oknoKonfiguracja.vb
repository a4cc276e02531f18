''' <summary>
''' Owns one frmKonfiguracja and shows it on request as an MDI child at a given position, copying
''' the connection string, start status, parent window and user name into it at that moment, so
''' these properties must be set before run. If the form has been disposed, for example after a
''' successful connection save, run creates a new one. The handler is removed before being added so
''' it stays attached exactly once across repeated calls. Each form exit event is re-raised with
''' this object as sender and the same exitHandler.
''' </summary>
Public Class oknoKonfiguracja
    Public Delegate Sub konf_exitHandler(ByVal sender As Object, ByVal e As exitHandler)
    Public Event exitFormStatus As konf_exitHandler
    Private _connectionString As String
    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
        End Set
    End Property
    Private _userName As String
    Public Property UserName() As String
        Get
            Return _userName
        End Get
        Set(ByVal value As String)
            _userName = value
        End Set
    End Property
    Private _startStatus As Boolean
    Public Property StartStatus() As Boolean
        Get
            Return _startStatus
        End Get
        Set(ByVal value As Boolean)
            _startStatus = value
        End Set
    End Property
    Private fs As New frmKonfiguracja
    Private _formMain
    Public Property FormMain()
        Get
            Return _formMain
        End Get
        Set(ByVal value)
            _formMain = value
        End Set
    End Property
    Public Sub run(ByVal x As Integer, ByVal y As Integer)
        If fs.IsDisposed Then fs = New frmKonfiguracja
        RemoveHandler fs.exitFormStatus, AddressOf oknoKonfiguracja_exitFormStatus
        AddHandler fs.exitFormStatus, AddressOf oknoKonfiguracja_exitFormStatus
        fs.StartPosition = FormStartPosition.Manual
        fs.Left = x
        fs.Top = y
        fs.ConnectionString = _connectionString
        fs.StartStatus = _startStatus
        fs.MdiParent = _formMain
        fs.TSUserName.Text = _userName
        fs.Show()
    End Sub
    Private Sub oknoKonfiguracja_exitFormStatus(ByVal sender As Object, ByVal e As exitHandler)
        RaiseEvent exitFormStatus(Me, e)
    End Sub
End Class
