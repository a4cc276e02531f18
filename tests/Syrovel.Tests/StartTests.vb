''' <summary>
''' The program as it joins its parts: the start window (SYROVEL) shown as My.Application
''' shows it, with its splash, configuration, login, court choice, Obsługa aktów and exit.
''' </summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' Closes and records message boxes; Answer stays None unless a test sets it, so boxes are
    ''' closed unanswered.
    ''' </summary>
    Private ReadOnly _dialogs As New Dialogs
    ''' <summary>
    ''' User ids a test created; Dispose passes each to Db.RemoveUser.
    ''' </summary>
    Private ReadOnly _users As New List(Of String)
    ''' <summary>
    ''' Each entry is {table, symbol, number, mark, case number}, the exact key Dispose deletes by,
    ''' together with rok_spr '1901'.
    ''' </summary>
    Private ReadOnly _cards As New List(Of String())
    ' start reads and writes these in Application.StartupPath, under the test runner with
    ' MONO_IOMAP=all the runner's folder. Files found there are put back after.
    Private Shared ReadOnly Files As String() = {"conf.xml", "court.xml", "web_conf.xml"}
    ''' <summary>
    ''' Keyed by full path. Only files that existed before the test are written back; the others are
    ''' just deleted.
    ''' </summary>
    Private ReadOnly _before As New Dictionary(Of String, Byte())

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test begins with none of the three
    ''' files present.
    ''' </summary>
    Public Sub New()
        For Each name In Files
            Dim file = Path.Combine(Application.StartupPath, name)
            If IO.File.Exists(file) Then
                _before(file) = IO.File.ReadAllBytes(file)
                ' Removing the file makes "no conf.xml" the starting state, which StartWithoutConf
                ' relies on.
                IO.File.Delete(file)
            End If
        Next
    End Sub

    ''' <summary>
    ''' conf.xml as the configuration window writes it, pointing at the test database.
    ''' </summary>
    Private Shared Sub WriteConf()
        ' Must run before Start when a test needs the login window, because Start only waits for
        ' login when this file exists.
        IO.File.WriteAllText(Path.Combine(Application.StartupPath, "conf.xml"),
            "<?xml version=""1.0"" encoding=""utf-8""?><conf><username>tester</username><date>2024-01-01</date>" &
            "<dbParam><dbConnection>" & Db.ConnectionString & "</dbConnection></dbParam></conf>")
    End Sub

    ''' <summary>
    ''' court.xml as start.zapisz_wybor_sadu writes it.
    ''' </summary>
    Private Shared Sub WriteCourt(symbol As String, number As String, mark As String)
        ' Uses the same tag names the first test reads back from the file that start writes.
        IO.File.WriteAllText(Path.Combine(Application.StartupPath, "court.xml"),
            "<?xml version=""1.0"" encoding=""utf-8""?><court><CourtConfiguration><CourtSignature>" & symbol &
            "</CourtSignature><CourtDepartmentNumber>" & number & "</CourtDepartmentNumber><CourtDepartmentDescription>" & mark &
            "</CourtDepartmentDescription></CourtConfiguration><username>tester</username><date>2024-01-01</date></court>")
    End Sub

    Private Shared Function LoginForm(s As Global.SYROVEL.start) As Logowanie.frmLogowanie
        ' The login form sits two levels down: start's frmLogowanie member holds an oknoLogowanie,
        ' whose "fs" field holds the form.
        Return Ui.Part(Of Logowanie.frmLogowanie)(Ui.Part(Of Logowanie.oknoLogowanie)(s, "frmLogowanie"), "fs")
    End Function

    ''' <summary>
    ''' A new start window shown as the program shows its main form; returns once the login window
    ''' (when start_Load opens it) has run its own Shown handler. Splash and login order go to order.
    ''' </summary>
    Private Function Start(Optional order As List(Of String) = Nothing) As Global.SYROVEL.start
        Dim s As New Global.SYROVEL.start
        Dim loginShown = False
        ' The handler is added before the start window is shown, so the login window's first Shown
        ' event is not missed.
        AddHandler LoginForm(s).Shown, Sub()
                                           loginShown = True
                                           order?.Add("login")
                                       End Sub
        ' Only records order. Dialogs posts this action when the FrmInfo appears as a visible
        ' modal window.
        _dialogs.OnOpen(Of Global.SYROVEL.FrmInfo)(Sub(f) order?.Add("splash"))
        Ui.ShowAndWait(s, Sub() s.Show())
        ' Without conf.xml the configuration window opens instead of the login window, so waiting
        ' for login would only time out.
        If IO.File.Exists(Path.Combine(Application.StartupPath, "conf.xml")) Then
            ' PumpUntil gives up after its default 3000 ms, which turns a missing login window
            ' into a test failure.
            Assert.True(Ui.PumpUntil(Function() loginShown), "login window not shown")
        End If
        Return s
    End Function

    Private Shared Sub LogIn(s As Global.SYROVEL.start, id As String, pass As String)
        Dim form = LoginForm(s)
        Ui.Part(Of TextBox)(form, "id").Text = id
        Ui.Part(Of TextBox)(form, "pass").Text = pass
        Ui.Part(Of Button)(form, "ok").PerformClick()
    End Sub

    Private Shared Function Menu(s As Global.SYROVEL.start, name As String) As ToolStripMenuItem
        Return Ui.Part(Of ToolStripMenuItem)(s, name)
    End Function

    ''' <summary>
    ''' Enabled state of Program, Ustawienia, Wybór sądu and Dokument, in that order.
    ''' </summary>
    Private Shared Function Menus(s As Global.SYROVEL.start) As Boolean()
        ' The order is fixed so tests can compare whole arrays. For example, {False, True, True,
        ' False} means only Ustawienia and Wybór sądu are enabled.
        Return {"MenuProgram", "MenuUstawienie", "MenuWyborSadu", "MenuDokument"}.Select(Function(n) Menu(s, n).Enabled).ToArray()
    End Function

    Private Shared Function Panel(s As Global.SYROVEL.start) As String()
        ' The three court labels; with no court chosen each one reads "brak danych".
        Return {"LblSymbol", "LblNumerWydzialu", "LblOznaczenieWydzialu"}.Select(Function(n) Ui.Part(Of Label)(s, n).Text).ToArray()
    End Function

    Private Shared Function Child(Of T As Form)(s As Global.SYROVEL.start) As T
        ' Hidden or disposed children are ignored. SingleOrDefault returns Nothing when no visible
        ' T exists and throws if there are two.
        Return s.MdiChildren.OfType(Of T)().SingleOrDefault(Function(f) Not f.IsDisposed AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub StartWithConf_AdminWithoutCourt_ChoosesCourt_NextStartReadsItBack()
        WriteConf()
        Dim order As New List(Of String)
        Dim s = Start(order)

        ' The splash must appear before the login window.
        Assert.Equal({"splash", "login"}, order)
        ' The splash closes itself and gives the main window back.
        Assert.True(s.Enabled)
        Assert.True(LoginForm(s).Visible)
        Assert.Same(s, LoginForm(s).MdiParent)
        ' Before login, only Ustawienia and Wybór sądu are enabled.
        Assert.Equal({False, True, True, False}, Menus(s))

        LogIn(s, "admin", "admin")

        Assert.Equal("admin", Ui.Part(Of ToolStripStatusLabel)(s, "TSUser").Text)
        Assert.Equal("Administrator", Ui.Part(Of ToolStripStatusLabel)(s, "TSGroup").Text)
        ' An administrator with no court.xml gets the court list, and only Program is enabled
        ' while it is open.
        Assert.Equal({True, False, False, False}, Menus(s))
        Dim sady = Child(Of Sady.frmSady)(s)
        Assert.NotNull(sady)
        Dim grid = Ui.Part(Of DataGridView)(sady, "DataGridView1")
        ' Selects the same row as SadyTests, SOWA department 3, then chooses it.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("k_symbol").Value = "SOWA" And r.Cells("k_nr_wydz").Value = "3").Cells(0)
        sady.wybierz()

        Assert.Equal({"SOWA", "3", "RC"}, Panel(s))
        Assert.Equal({True, True, True, True}, Menus(s))
        Dim xml As New XmlDocument
        xml.Load(Path.Combine(Application.StartupPath, "court.xml"))
        ' court.xml also records the logged-in user's name as username.
        Assert.Equal({"SOWA", "3", "RC", "admin"}, {"CourtSignature", "CourtDepartmentNumber", "CourtDepartmentDescription", "username"}.
                     Select(Function(t) xml.GetElementsByTagName(t)(0).InnerText))

        Ui.CloseAll()
        ' A fresh start reads court.xml, so the panel is filled and Wybór sądu is hidden.
        Dim again = Start()
        Assert.Equal({"SOWA", "3", "RC"}, Panel(again))
        Assert.False(Menu(again, "MenuWyborSadu").Available)
        Assert.Empty(_dialogs.Texts)
    End Sub

    <Fact>
    Public Sub StartWithoutConf_OpensConfiguration_SavedConnectionWritesConfXml()
        Dim s = Start()

        ' The missing file is reported before the configuration window opens.
        Assert.Equal({"Plik konfiguracji nie istnieje"}, _dialogs.Texts)
        Assert.False(LoginForm(s).Visible)
        Assert.Equal({True, False, False, False}, Menus(s))
        Dim conf = Child(Of Konfiguracja.frmKonfiguracja)(s)
        ' StartStatus is False when configuration opens at start and True when it is opened from
        ' Ustawienia.
        Assert.False(conf.StartStatus)
        Assert.False(conf.ControlBox)

        Ui.Part(Of RadioButton)(conf, "RBSql").Checked = True
        ' "host,port" is the SQL Server form for naming a port in a server name.
        Ui.Part(Of TextBox)(conf, "TxtServerName").Text = "127.0.0.1,1433"
        Ui.Part(Of TextBox)(conf, "TxtDBName").Text = "syrovel_test"
        Ui.Part(Of TextBox)(conf, "TxtSqlLogin").Text = "syrovel"
        Ui.Part(Of TextBox)(conf, "TxtSqlPassword").Text = "syrovel"
        Ui.Part(Of Button)(conf, "BTSaveConnection").PerformClick()

        ' Only the latest box is checked, and only its start, for the success message.
        Assert.StartsWith("Połączenie poprawne.", _dialogs.Texts.Last())
        Dim xml As New XmlDocument
        xml.Load(Path.Combine(Application.StartupPath, "conf.xml"))
        ' The saved connection string must name the database entered above.
        Assert.Contains("Initial Catalog=syrovel_test", xml.GetElementsByTagName("dbConnection")(0).InnerText)
    End Sub

    <Fact>
    Public Sub Ustawienia_OpensConfiguration_ClosingItReenablesTheMenus()
        WriteConf()
        WriteCourt("SOWA", "3", "RC")
        Dim s = Start()
        LogIn(s, "admin", "admin")
        ' An administrator whose court is known goes on without the court list.
        Assert.Equal({True, True, True, True}, Menus(s))
        ' With court.xml present, the administrator gets no court list.
        Assert.Null(Child(Of Sady.frmSady)(s))

        Menu(s, "MenuUstawienie").PerformClick()

        ' While configuration is open, only Program is enabled.
        Assert.Equal({True, False, False, False}, Menus(s))
        Dim conf = Child(Of Konfiguracja.frmKonfiguracja)(s)
        Assert.True(conf.StartStatus)
        Assert.Equal("admin", Ui.Part(Of ToolStripStatusLabel)(conf, "TSUserName").Text)
        ' Its users menu, merged into the main window's strip, is laid out there as soon as it shows.
        Dim users = Ui.Part(Of ToolStripMenuItem)(conf, "UżytkownicyToolStripMenuItem")
        Ui.Part(Of ToolStripMenuItem)(conf, "UżytkownicyToolStripMenuItem1").PerformClick()
        Assert.Same(Ui.Part(Of MenuStrip)(s, "MenuStrip1"), users.GetCurrentParent())
        Assert.Equal(ToolStripItemPlacement.Main, users.Placement)
        Ui.Part(Of ToolStripMenuItem)(conf, "UstawieniaBazyDanychToolStripMenuItem").PerformClick()
        ' Switching to database settings takes the users menu off the main strip again.
        Assert.Equal(ToolStripItemPlacement.None, users.Placement)

        Ui.Part(Of ToolStripMenuItem)(conf, "ZamknijToolStripMenuItem").PerformClick()

        ' Closing configuration restores all four menus, because a court is known.
        Assert.Equal({True, True, True, True}, Menus(s))
        Assert.Empty(_dialogs.Texts)
    End Sub

    <Fact>
    Public Sub OperatorWithoutCourt_GetsNoSettingsNorCourtList_AndNoDocuments()
        ' Uses a fresh user rather than admin, so the group shown after login is Operator.
        Dim id = Db.AddUser("pw", 0, Nothing)
        _users.Add(id)
        WriteConf()
        Dim s = Start()

        LogIn(s, id, "pw")

        Assert.Equal("Operator", Ui.Part(Of ToolStripStatusLabel)(s, "TSGroup").Text)
        ' Available False means the item is hidden, not just disabled.
        Assert.False(Menu(s, "MenuUstawienie").Available)
        Assert.False(Menu(s, "MenuWyborSadu").Available)
        Assert.True(Menu(s, "MenuProgram").Enabled)
        Assert.False(Menu(s, "MenuDokument").Enabled)
        Assert.Null(Child(Of Sady.frmSady)(s))
    End Sub

    <Fact>
    Public Sub CourtListClosedWithoutChoice_WritesNoCourt_AndKeepsDocumentsOff()
        WriteConf()
        Dim s = Start()
        LogIn(s, "admin", "admin")

        Child(Of Sady.frmSady)(s).Close()

        ' Without a chosen court, Dokument stays disabled while the other three menus are enabled.
        Assert.Equal({True, True, True, False}, Menus(s))
        Assert.Equal({"brak danych", "brak danych", "brak danych"}, Panel(s))
        ' Closing the list without a choice must not create court.xml.
        Assert.False(IO.File.Exists(Path.Combine(Application.StartupPath, "court.xml")))

        ' Settings opened and closed still leave documents off while no court is chosen.
        Menu(s, "MenuUstawienie").PerformClick()
        Ui.Part(Of ToolStripMenuItem)(Child(Of Konfiguracja.frmKonfiguracja)(s), "ZamknijToolStripMenuItem").PerformClick()
        Assert.Equal({True, True, True, False}, Menus(s))
    End Sub

    ''' <summary>
    ''' A card of the table for the court, with a case number no other test uses; removed after.
    ''' </summary>
    Private Function AddCard(table As String, symbol As String, number As String, mark As String) As String
        ' Random.Next excludes its upper bound, so numbers run from 10000 to 99998.
        Dim nr = Numbers.Next(10000, 99999).ToString()
        ' A fixed rok_spr of '1901' is part of the key Dispose deletes by.
        Db.Execute("INSERT INTO " & table & " (siedzs, nr_wydz, ozn_wydz, nr_spr, rok_spr) VALUES (@p0, @p1, @p2, @p3, '1901')", symbol, number, mark, nr)
        _cards.Add({table, symbol, number, mark, nr})
        Return nr
    End Function

    ''' <summary>
    ''' One generator is shared by every instance and every test.
    ''' </summary>
    Private Shared ReadOnly Numbers As New Random

    Private Shared Function StatusLabels(form As Form) As String()
        Return {"ToolStripStatusLabel1", "ToolStripStatusLabel2", "ToolStripStatusLabel3"}.Select(Function(n) Ui.Part(Of ToolStripStatusLabel)(form, n).Text).ToArray()
    End Function

    Private Shared Function Listed(katalog As Form) As List(Of String)
        ' Joins a row's cells with "|", the same form as Stored and the expected strings, e.g.
        ' "SOWA|3|RC|12345|1901".
        Return Ui.Part(Of DataGridView)(katalog, "DataGridView1").Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToList()
    End Function

    Private Shared Function Stored(table As String) As List(Of String)
        ' Sorted by year, then case number. Comparing it with Listed therefore also checks that
        ' the catalogue shows the rows in this order.
        Return Db.Rows("SELECT siedzs, nr_wydz, ozn_wydz, nr_spr, rok_spr FROM " & table & " WHERE siedzs='SOWA' AND nr_wydz='3' ORDER BY rok_spr, nr_spr").
            Select(Function(r) String.Join("|", r.Values)).ToList()
    End Function

    Private Function OpenKatalog() As Global.SYROVEL.FrmKatalogAktow
        WriteConf()
        ' With court.xml present, login skips the court list and Dokument is enabled.
        WriteCourt("SOWA", "3", "RC")
        Dim s = Start()
        LogIn(s, "admin", "admin")
        Menu(s, "MenuObslugaDokumentow").PerformClick()
        Dim katalog = Child(Of Global.SYROVEL.FrmKatalogAktow)(s)
        Assert.NotNull(katalog)
        Return katalog
    End Function

    <Fact>
    Public Sub ObslugaAktow_ListsTheCourtsCards_NowyAktOpensD_R1Card()
        Dim nr = AddCard("rozwody", "SOWA", "3", "RC")
        Dim other = AddCard("rozwody", "SOKR", "1", "C")
        Dim katalog = OpenKatalog()
        ' Cards open as further MDI children of the same start window.
        Dim s = CType(katalog.MdiParent, Global.SYROVEL.start)

        Assert.Equal({"SOWA", "3", "RC"}, StatusLabels(katalog))
        Assert.Equal(Stored("rozwody"), Listed(katalog))
        Assert.Contains("SOWA|3|RC|" & nr & "|1901", Listed(katalog))
        ' Another court's card must not be listed.
        Assert.DoesNotContain("SOKR|1|C|" & other & "|1901", Listed(katalog))

        Ui.Part(Of ToolStripButton)(katalog, "NowyAkt").PerformClick()

        Dim card = Child(Of Global.SYROVEL.FrmRozwody)(s)
        Assert.NotNull(card)
        Assert.True(card.NewRecord)
        Assert.Equal({"SOWA", "3", "RC"}, StatusLabels(card))
        ' The new card takes its department number from court.xml.
        Assert.Equal("3", Ui.Part(Of Control)(card, "nr_wydz_sadu").Text)
        Assert.Empty(_dialogs.Texts)
    End Sub

    <Fact>
    Public Sub ObslugaAktow_D_S1Choice_ListsTheCourtsSeparations()
        Dim nr = AddCard("separacje", "SOWA", "3", "RC")
        Dim katalog = OpenKatalog()

        ' Index 1 switches the catalogue to D-S1, the separations.
        Ui.Part(Of ComboBox)(katalog, "rodzaj").SelectedIndex = 1

        Assert.Equal(Stored("separacje"), Listed(katalog))
        Assert.Contains("SOWA|3|RC|" & nr & "|1901", Listed(katalog))
    End Sub

    <Fact>
    Public Sub ObslugaAktow_ClosingTheCard_RefreshesTheList()
        Dim katalog = OpenKatalog()
        Ui.Part(Of ToolStripButton)(katalog, "NowyAkt").PerformClick()
        Dim card = Child(Of Global.SYROVEL.FrmRozwody)(CType(katalog.MdiParent, Global.SYROVEL.start))
        Dim nr = AddCard("rozwody", "SOWA", "3", "RC")
        ' The card is added after the catalogue loaded, so the list does not show it yet.
        Assert.DoesNotContain("SOWA|3|RC|" & nr & "|1901", Listed(katalog))

        ' Closing the card makes the catalogue reload its list.
        card.Close()

        Assert.Contains("SOWA|3|RC|" & nr & "|1901", Listed(katalog))
    End Sub

    <Fact>
    Public Sub ExitAndClosing_AskFirst_NoKeepsTheProgramOpen()
        WriteConf()
        WriteCourt("SOWA", "3", "RC")
        Dim s = Start()
        LogIn(s, "admin", "admin")
        ' Never Yes: that path runs End, which would stop the test runner.
        _dialogs.Answer = DialogResult.No

        ' Both the Wyjście menu item and closing the window ask first; each No keeps the window
        ' open.
        Ui.Part(Of ToolStripMenuItem)(s, "WyjścieToolStripMenuItem").PerformClick()
        s.Close()
        Application.DoEvents()

        ' One question is expected from each of the two paths.
        Assert.Equal(2, _dialogs.Texts.Count)
        Assert.All(_dialogs.Texts, Sub(t) Assert.StartsWith("Czy na pewno chcesz zakończyć działanie aplikacji ?", t))
        Assert.False(s.IsDisposed)
        Assert.True(s.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Message boxes raised while the windows go are still closed, unanswered.
        _dialogs.Answer = DialogResult.None
        Ui.CloseAll()
        ' Disposed after CloseAll, so boxes raised while the windows close are still handled.
        _dialogs.Dispose()
        For Each id In _users
            Db.RemoveUser(id)
        Next
        For Each c In _cards
            Db.Execute("DELETE FROM " & c(0) & " WHERE siedzs=@p0 AND nr_wydz=@p1 AND ozn_wydz=@p2 AND nr_spr=@p3 AND rok_spr='1901'", c(1), c(2), c(3), c(4))
        Next
        For Each name In Files
            Dim file = Path.Combine(Application.StartupPath, name)
            ' File.Delete does not throw when the file is missing; originals are then written
            ' back.
            IO.File.Delete(file)
            If _before.ContainsKey(file) Then IO.File.WriteAllBytes(file, _before(file))
        Next
    End Sub
End Class
