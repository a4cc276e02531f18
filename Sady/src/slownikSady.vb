''' <summary>
''' Opens the frmSady picker and relays its result to the caller. ConnectionString, UserName and
''' FormMain are stored here and copied into the form on every run before Show, so Load reads with
''' the current connection. FormMain becomes the MDI parent. Each run removes and then re-adds the
''' form's handler, so repeated runs on the same form keep a single relay and no duplicate events.
''' run(x, y) places the form at those coordinates. run(par) uses 0 for a manual position, 1 to
''' center on the screen and 2 to center on the parent, and any other value leaves the position
''' unchanged. The relay raises a new exitHandler with this object as sender and the same status and
''' three court values.
''' </summary>
Public Class slownikSady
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
    Private WithEvents sady_event As frmSady
    ''' <summary>
    ''' One form at a time per instance, and every run overload shows it; a closed form is replaced
    ''' on the next run.
    ''' </summary>
    Private fs As New frmSady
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
        If fs.IsDisposed Then fs = New frmSady
        RemoveHandler fs.exitFormStatus, AddressOf slownikSady_exitFormStatus
        AddHandler fs.exitFormStatus, AddressOf slownikSady_exitFormStatus
        fs.StartPosition = FormStartPosition.Manual
        fs.Left = x
        fs.Top = y
        fs.ConnectionString = _connectionString
        fs.MdiParent = _formMain
        fs.TSUserName.Text = _userName
        fs.Show()
    End Sub

    Public Sub run(ByVal par As Integer)

        If fs.IsDisposed Then fs = New frmSady
        RemoveHandler fs.exitFormStatus, AddressOf slownikSady_exitFormStatus
        AddHandler fs.exitFormStatus, AddressOf slownikSady_exitFormStatus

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
        fs.TSUserName.Text = _userName
        fs.Show()
    End Sub
    Public Sub run()

        If fs.IsDisposed Then fs = New frmSady
        RemoveHandler fs.exitFormStatus, AddressOf slownikSady_exitFormStatus
        AddHandler fs.exitFormStatus, AddressOf slownikSady_exitFormStatus

        fs.ConnectionString = _connectionString
        fs.MdiParent = _formMain
        fs.TSUserName.Text = _userName
        fs.Show()
    End Sub
    Private Sub slownikSady_exitFormStatus(ByVal sender As Object, ByVal e As exitHandler)
        RaiseEvent exitFormStatus(Me, New exitHandler(e.GetExitStatus, e.GetCourtSymbol, e.GetCourtNumber, e.GetCourtWydz))
    End Sub
End Class
