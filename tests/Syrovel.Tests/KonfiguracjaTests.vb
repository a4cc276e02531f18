''' <summary>
''' The configuration window (Konfiguracja) — users in table uzytkownicy, and the database
''' tab's connection test that writes conf.xml beside the running program.
''' </summary>
Public Class KonfiguracjaTests
    Implements IDisposable

    ''' <summary>
    ''' Every message box shown during a test lands in its Texts and Captions, and the tests compare
    ''' the whole list, so one unexpected dialog at any step fails the test.
    ''' </summary>
    Private ReadOnly _dialogs As New Dialogs
    ''' <summary>
    ''' Ids of users a test puts into uzytkownicy. Dispose deletes them even when an assert fails
    ''' midway, so each test adds the id here before the row is created.
    ''' </summary>
    Private ReadOnly _users As New List(Of String)
    ' The window reads and writes Application.StartupPath & "\conf.xml"; under the test runner with
    ' MONO_IOMAP=all that is conf.xml in the runner's folder. A file found there is put back after.
    Private ReadOnly _confXml As String = Path.Combine(Application.StartupPath, "conf.xml")
    ''' <summary>
    ''' The bytes of a conf.xml that was already there when the test started, or Nothing if there
    ''' was none. Dispose writes them back.
    ''' </summary>
    Private ReadOnly _confBefore As Byte()

    ''' <summary>
    ''' xUnit creates a new instance for each test, so this runs before every test. Moving conf.xml
    ''' aside lets the window open with no saved connection, and lets the tests check whether the
    ''' window writes one.
    ''' </summary>
    Public Sub New()
        If File.Exists(_confXml) Then
            _confBefore = File.ReadAllBytes(_confXml)
            File.Delete(_confXml)
        End If
    End Sub

    ''' <summary>
    ''' Shows the window through oknoKonfiguracja as start.vb's Settings menu does.
    ''' </summary>
    Private Function Open() As Konfiguracja.frmKonfiguracja
        ' These properties are set before run shows the window. UserName is the value the
        ' connection test later finds in conf.xml's username element.
        Dim okno As New Konfiguracja.oknoKonfiguracja
        okno.ConnectionString = Db.ConnectionString
        okno.UserName = "tester"
        okno.StartStatus = True
        Dim form = Ui.Part(Of Konfiguracja.frmKonfiguracja)(okno, "fs")
        Ui.ShowAndWait(form, Sub() okno.run(20, 20))
        Return form
    End Function

    Private Function OpenUsers() As Konfiguracja.frmKonfiguracja
        Dim form = Open()
        ' Every user test starts on this tab, which holds the grid and the add, change and delete
        ' items the tests click.
        Ui.Part(Of ToolStripMenuItem)(form, "UżytkownicyToolStripMenuItem1").PerformClick()
        Return form
    End Function

    Private Shared Sub Click(form As Form, item As String)
        Ui.Part(Of ToolStripMenuItem)(form, item).PerformClick()
    End Sub

    Private Shared Sub Type(form As Form, box As String, text As String)
        Ui.Part(Of TextBox)(form, box).Text = text
    End Sub

    ''' <summary>
    ''' Takes the first cell of each row as the id, in grid order. Users_ListAddEditDelete compares
    ''' that order with the table sorted by identyfikator.
    ''' </summary>
    Private Shared Function GridIds(form As Form) As List(Of String)
        Return Ui.Part(Of DataGridView)(form, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToList()
    End Function

    ''' <summary>
    ''' Returns Nothing when no row has the id, because Db.Row takes FirstOrDefault. The delete step
    ''' relies on this with Assert.Null.
    ''' </summary>
    Private Shared Function UserRow(id As String) As Dictionary(Of String, Object)
        Return Db.Row("SELECT haslo, grupa, nazwa, konto_systemowe, wygasa, data_zmiany FROM uzytkownicy WHERE identyfikator=@p0", id)
    End Function

    <Fact>
    Public Sub Users_ListAddEditDelete()
        ' The id is made here and not by Db.AddUser because the window itself must insert the row.
        ' It is "t" plus 12 lower-case hex digits of a new Guid.
        Dim id = "t" & Guid.NewGuid().ToString("N").Substring(0, 12)
        _users.Add(id)
        Dim form = OpenUsers()
        Dim grid = Ui.Part(Of DataGridView)(form, "DataGridView1")
        ' Before any change, the grid must list every user in the table, in the same order.
        Assert.Equal(Db.Rows("SELECT identyfikator FROM uzytkownicy ORDER BY identyfikator").Select(Function(r) CStr(r("identyfikator"))), GridIds(form))

        Click(form, "DodajToolStripMenuItem")
        Type(form, "tID", id)
        Type(form, "tHaslo", "p1")
        Type(form, "tHaslo2", "p1")
        Type(form, "tNazwa", "Nowy")
        Ui.Part(Of Button)(form, "bOK").PerformClick()
        Dim row = UserRow(id)
        ' The values are compared as strings, so the column types play no part. A user added
        ' through the window gets group 0, is not a system account and has wygasa 1, although the
        ' test never types a value for wygasa.
        Assert.Equal({"p1", "0", "Nowy", "0", "1"}, {row("haslo"), row("grupa"), row("nazwa"), row("konto_systemowe"), row("wygasa")}.Select(Function(v) v.ToString()))
        Assert.Contains(id, GridIds(form))

        ' The change and delete items act on the row selected in the grid, found by its stringID
        ' cell, so the row is selected again before each of them.
        Ui.SelectRow(grid, "stringID", id)
        Click(form, "ZmieńToolStripMenuItem")
        Type(form, "tHaslo", "p2")
        Type(form, "tHaslo2", "p2")
        Type(form, "tNazwa", "Zmieniony")
        Ui.Part(Of Button)(form, "bOK").PerformClick()
        row = UserRow(id)
        Assert.Equal({"p2", "0", "Zmieniony"}, {row("haslo"), row("grupa"), row("nazwa")}.Select(Function(v) v.ToString()))
        ' The change must stamp data_zmiany. A DBNull there would fail IsType(Of Date).
        Assert.IsType(Of Date)(row("data_zmiany"))

        Ui.SelectRow(grid, "stringID", id)
        Click(form, "UsuńToolStripMenuItem")
        Assert.Null(UserRow(id))
        Assert.DoesNotContain(id, GridIds(form))

        ' The three confirmations must appear in this order and there must be no others.
        Assert.Equal({"Konto użytkownika """ & id & """ zostało dopisane.",
                      "Dane użytkownika """ & id & """ zostały zmienione.",
                      "Konto użytkownika """ & id & """ zostało usunięte."}, _dialogs.Texts)
    End Sub

    <Fact>
    Public Sub AddUser_ExistingIdInOtherCase_IsRefused()
        ' Guid hex digits and "t" are lower case, so id.ToUpper() below differs from the stored id
        ' only in case. The window must still refuse it as taken.
        Dim id = Db.AddUser("pw", 0, Nothing)
        _users.Add(id)
        Dim form = OpenUsers()

        Click(form, "DodajToolStripMenuItem")
        Type(form, "tID", id.ToUpper())
        Type(form, "tHaslo", "p1")
        Type(form, "tHaslo2", "p1")
        Ui.Part(Of Button)(form, "bOK").PerformClick()

        Assert.Equal({"Konto użytkownika """ & id.ToUpper() & """ istnieje, podaj inną nazwę."}, _dialogs.Texts)
        Assert.Empty(Db.Rows("SELECT id FROM uzytkownicy WHERE identyfikator=@p0", id.ToUpper()))
    End Sub

    <Fact>
    Public Sub SystemAccount_CannotBeDeleted()
        Dim form = OpenUsers()
        ' admin is the account with konto_systemowe=1 in the test database, and this test needs it
        ' to be there.
        Ui.SelectRow(Ui.Part(Of DataGridView)(form, "DataGridView1"), "stringID", "admin")

        ' When the system account is selected the delete item is disabled, so PerformClick would
        ' do nothing. That is why the handler is called directly.
        Assert.False(Ui.Part(Of ToolStripMenuItem)(form, "UsuńToolStripMenuItem").Enabled)
        ' The delete handler itself refuses as well.
        Ui.Handler(form, "KasujToolStripMenuItem_Click")

        Assert.Equal({"Konto administratora nie może być skasowane."}, _dialogs.Texts)
        ' The admin row must still be there after the handler ran.
        Assert.NotNull(Db.Row("SELECT id FROM uzytkownicy WHERE identyfikator='admin' AND konto_systemowe=1"))
    End Sub

    ''' <summary>
    ''' Fills the database tab with the test server's own settings. Only the password changes
    ''' between the two connection tests. With RBSql checked, the SQL login and password are used.
    ''' </summary>
    Private Shared Sub EnterConnection(form As Form, password As String)
        Ui.Part(Of RadioButton)(form, "RBSql").Checked = True
        Type(form, "TxtServerName", "127.0.0.1,1433")
        Type(form, "TxtDBName", "syrovel_test")
        Type(form, "TxtSqlLogin", "syrovel")
        Type(form, "TxtSqlPassword", password)
        Ui.Part(Of Button)(form, "BTSaveConnection").PerformClick()
    End Sub

    <Fact>
    Public Sub ConnectionTest_WritesConfXml_ReadBackOnNextOpening()
        ' The window builds this string from the typed fields. It adds Persist Security Info and
        ' writes the password as Pwd, so it differs from Db.ConnectionString even though both
        ' reach the same server.
        Const expected = "Data Source=127.0.0.1,1433;Initial Catalog=syrovel_test;Persist Security Info=True;User ID=syrovel;Pwd=syrovel"
        Dim form = Open()

        EnterConnection(form, "syrovel")

        ' Only the start of the message is fixed. Single also fails if a second message box was
        ' shown.
        Assert.StartsWith("Połączenie poprawne. Parametry zostały zapisane.", Assert.Single(_dialogs.Texts))
        ' A successful save closes and disposes the window. In the failing case the window stays
        ' visible.
        Assert.True(form.IsDisposed)
        Dim xml As New XmlDocument
        xml.Load(_confXml)
        Assert.Equal(expected, xml.GetElementsByTagName("dbConnection")(0).InnerText)
        Assert.Equal("tester", xml.GetElementsByTagName("username")(0).InnerText)

        ' A second window must read the conf.xml written by the first and fill its fields and its
        ' connection label from it. The password box is not checked.
        Dim again = Open()
        Assert.Equal("127.0.0.1,1433", Ui.Part(Of TextBox)(again, "TxtServerName").Text)
        Assert.Equal("syrovel_test", Ui.Part(Of TextBox)(again, "TxtDBName").Text)
        Assert.True(Ui.Part(Of RadioButton)(again, "RBSql").Checked)
        Assert.Equal("syrovel", Ui.Part(Of TextBox)(again, "TxtSqlLogin").Text)
        Assert.Equal(expected, Ui.Part(Of Label)(again, "LBViewConnectionString").Text)
    End Sub

    <Fact>
    Public Sub ConnectionTest_Failing_ShowsServerMessage_AndWritesNothing()
        Dim form = Open()

        ' The server refuses the login, and its own message follows the window's prefix in the
        ' same message box.
        EnterConnection(form, "wrong")

        Dim text = Assert.Single(_dialogs.Texts)
        Assert.StartsWith("Błąd połączenia z bazą danych", text)
        Assert.Contains("Login failed for user 'syrovel'", text)
        ' The constructor removed any earlier conf.xml, so an absent file shows the failed test
        ' wrote nothing.
        Assert.False(File.Exists(_confXml))
        ' The window stays open with saving still enabled, ready for another attempt.
        Assert.True(form.Visible)
        Assert.True(Ui.Part(Of Button)(form, "BTSaveConnection").Enabled)
    End Sub

    ''' <summary>
    ''' Runs after every test, pass or fail. It disposes the dialog capture, closes all windows,
    ''' deletes the users made, then restores conf.xml. File.Delete does nothing when the file is
    ''' absent.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _dialogs.Dispose()
        Ui.CloseAll()
        For Each id In _users
            Db.RemoveUser(id)
        Next
        File.Delete(_confXml)
        ' A conf.xml the runner had before the test is left exactly as it was.
        If _confBefore IsNot Nothing Then File.WriteAllBytes(_confXml, _confBefore)
    End Sub
End Class
