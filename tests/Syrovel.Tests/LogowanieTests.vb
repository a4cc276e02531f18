''' <summary>
''' The login window (Logowanie) as start.vb runs it, against the test database.
''' </summary>
Public Class LogowanieTests
    Implements IDisposable

    Private ReadOnly _dialogs As New Dialogs
    ''' <summary>
    ''' Users made with Db.AddUser. Dispose deletes them.
    ''' </summary>
    Private ReadOnly _users As New List(Of String)
    ''' <summary>
    ''' The GetReader value of each ParamLoginReader event, in the order raised. A good login adds
    ''' True, Cancel adds False, and a refused password adds nothing.
    ''' </summary>
    Private ReadOnly _events As New List(Of Boolean)

    ''' <summary>
    ''' Shows the login window through oknoLogowanie as start.vb does; the events it raises go to _events.
    ''' </summary>
    Private Function Open(okno As Logowanie.oknoLogowanie) As Logowanie.frmLogowanie
        ' The handler is attached before run, so an event raised while the window is open is
        ' recorded. Every window opened in one test reports into the same list.
        AddHandler okno.ParamLoginReader, Sub(s, e) _events.Add(e.GetReader)
        okno.ConnectionString = Db.ConnectionString
        Dim form = Ui.Part(Of Logowanie.frmLogowanie)(okno, "fs")
        Ui.ShowAndWait(form, Sub() okno.run(100, 100))
        Return form
    End Function

    Private Sub LogIn(form As Logowanie.frmLogowanie, id As String, pass As String, Optional remember As Boolean = False)
        Ui.Part(Of TextBox)(form, "id").Text = id
        Ui.Part(Of TextBox)(form, "pass").Text = pass
        ' Always set, because unchecking matters too: the remember test relies on False clearing
        ' the saved id.
        Ui.Part(Of CheckBox)(form, "pam_uzytk").Checked = remember
        Ui.Part(Of Button)(form, "ok").PerformClick()
    End Sub

    <Fact>
    Public Sub RightPassword_RaisesReaderTrue_AndFillsUser()
        Dim okno As New Logowanie.oknoLogowanie
        Dim form = Open(okno)

        LogIn(form, "admin", "admin")

        ' Exactly one True event. After it, okno carries the user's name, group and logged-in
        ' flag, and the window is hidden.
        Assert.Equal({True}, _events)
        Assert.Equal("admin", okno.UserName)
        Assert.Equal("Administrator", okno.GroupName)
        Assert.Equal(1, okno.GroupID)
        Assert.True(okno.zalogowany)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub WrongPassword_IsRefusedWithMessage()
        Dim okno As New Logowanie.oknoLogowanie
        Dim form = Open(okno)

        LogIn(form, "admin", "not-the-password")

        ' A refused login shows one message, raises no event and leaves the window open for
        ' another try.
        Assert.Equal({"Nieprawidłowy identyfikator lub hasło."}, _dialogs.Texts)
        Assert.Empty(_events)
        Assert.False(okno.zalogowany)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub Cancel_RaisesReaderFalse()
        Dim okno As New Logowanie.oknoLogowanie
        Dim form = Open(okno)

        Ui.Part(Of Button)(form, "anuluj").PerformClick()

        Assert.Equal({False}, _events)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub RememberedUserId_FillsTheNextWindow_UntilUnchecked()
        ' The id is remembered across separate oknoLogowanie instances, so it is kept outside any
        ' one window object.
        LogIn(Open(New Logowanie.oknoLogowanie), "admin", "admin", remember:=True)

        Dim second = Open(New Logowanie.oknoLogowanie)
        Assert.Equal("admin", Ui.Part(Of TextBox)(second, "id").Text)
        ' Logging in with the box unchecked clears the remembered id, as the third window shows.
        LogIn(second, "admin", "admin", remember:=False)

        Dim third = Open(New Logowanie.oknoLogowanie)
        Assert.Equal("", Ui.Part(Of TextBox)(third, "id").Text)
        ' Only two logins happened, so there are two True events. The third window is never used.
        Assert.Equal({True, True}, _events)
    End Sub

    <Fact>
    Public Sub ExpiredPassword_OpensChangeWindow_WhichStoresTheNewPassword()
        ' With wygasa 1, a change 40 days ago counts as expired. The next test's 27 days leave 3,
        ' which fits a 30-day period: 27 + 3 = 30.
        Dim id = Db.AddUser("old", 1, Date.Today.AddDays(-40))
        _users.Add(id)
        ' Registered before the login, so the handler is in place when the change window opens. It
        ' types the same new password twice and saves.
        _dialogs.OnOpen(Of Logowanie.frmZmianaHasla)(
            Sub(z)
                Ui.Part(Of TextBox)(z, "haslo1").Text = "new"
                Ui.Part(Of TextBox)(z, "haslo2").Text = "new"
                Ui.Part(Of Button)(z, "zapisz").PerformClick()
            End Sub)
        Dim form = Open(New Logowanie.oknoLogowanie)

        LogIn(form, id, "old")

        Assert.True(_dialogs.Opened(Of Logowanie.frmZmianaHasla)())
        Assert.Equal({"Hasło zostało zmienione."}, _dialogs.Texts)
        Dim row = Db.Row("SELECT haslo, data_zmiany FROM uzytkownicy WHERE identyfikator=@p0", id)
        Assert.Equal("new", row("haslo"))
        ' The old change date was 40 days back, so a date within the last day shows the save
        ' updated it.
        Assert.True(CDate(row("data_zmiany")) > Now.AddDays(-1), "data_zmiany not set to GETDATE(): " & row("data_zmiany").ToString)
        Assert.Equal({True}, _events)
    End Sub

    <Fact>
    Public Sub PasswordExpiringSoon_WarnsOfTheDaysLeft_WithoutChange()
        Dim id = Db.AddUser("pw", 1, Date.Today.AddDays(-27))
        _users.Add(id)
        Dim form = Open(New Logowanie.oknoLogowanie)

        LogIn(form, id, "pw")

        ' Twenty-seven days since the change leaves 3. This gives a warning only: the change
        ' window is not opened and the login still raises True.
        Assert.Equal({"Zostało 3 dni do zmiany hasła"}, _dialogs.Texts)
        Assert.False(_dialogs.Opened(Of Logowanie.frmZmianaHasla)())
        Assert.Equal({True}, _events)
    End Sub

    <Fact>
    Public Sub ChangeWindow_SavesOnlyTwoEqualPasswords()
        Dim z As New Logowanie.frmZmianaHasla
        ' Opened on its own, without the login window, to test only the button rule.
        Ui.ShowAndWait(z, Sub() z.Show())
        Dim zapisz = Ui.Part(Of Button)(z, "zapisz")

        Ui.Part(Of TextBox)(z, "haslo1").Text = "abc"
        Ui.Part(Of TextBox)(z, "haslo2").Text = "abd"
        ' zapisz is enabled only while both boxes hold the same text. This is checked after each
        ' change to haslo2.
        Assert.False(zapisz.Enabled)

        Ui.Part(Of TextBox)(z, "haslo2").Text = "abc"
        Assert.True(zapisz.Enabled)
    End Sub

    ''' <summary>
    ''' Like KonfiguracjaTests.Dispose: closes the windows, then deletes the test's users even after
    ''' a failed assert.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _dialogs.Dispose()
        Ui.CloseAll()
        For Each id In _users
            Db.RemoveUser(id)
        Next
    End Sub
End Class
