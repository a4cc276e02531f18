''' <summary>
''' The GUS connection test from the start window, with StartTests' helpers: the send login saved
''' in the configuration window's "Uwierzytelnienie wysyłki" tab (web_conf.xml), then Dokument →
''' Sprawdź połączenie z GUS against the GUS stand-in (stubs/GusStandIn, account in its
''' settings.json).
''' </summary>
Partial Public Class StartTests

    ''' <summary>
    ''' Saves the send login as the administrator does in Ustawienia, then starts the program anew
    ''' (start_Load enables the menu item only when web_conf.xml is there) and logs in again.
    ''' </summary>
    Private Function StartWithSendLogin(id As String, haslo As String) As Global.SYROVEL.start
        WriteConf()
        WriteCourt("SOWA", "3", "RC")
        Dim s = Start()
        LogIn(s, "admin", "admin")
        Assert.False(Menu(s, "MenuSprawdzPolaczenie").Enabled)
        Menu(s, "MenuUstawienie").PerformClick()
        Dim conf = Child(Of Konfiguracja.frmKonfiguracja)(s)
        Ui.Part(Of ToolStripMenuItem)(conf, "UwierzytelnienieWysyłkiToolStripMenuItem").PerformClick()
        Application.DoEvents()
        Ui.Part(Of TextBox)(conf, "TxtSendID").Text = id
        Ui.Part(Of TextBox)(conf, "TxtSendPass1").Text = haslo
        Ui.Part(Of TextBox)(conf, "TxtSendPass2").Text = haslo
        Ui.Part(Of Button)(conf, "BtSaveSend").PerformClick()

        Dim xml As New XmlDocument
        xml.Load(Path.Combine(Application.StartupPath, "web_conf.xml"))
        Assert.Equal({"admin", id, haslo}, {"username", "login", "hash"}.Select(Function(t) xml.GetElementsByTagName(t)(0).InnerText))

        Ui.CloseAll()
        Dim again = Start()
        LogIn(again, "admin", "admin")
        Assert.True(Menu(again, "MenuSprawdzPolaczenie").Enabled)
        Return again
    End Function

    <Fact>
    Public Sub SprawdzPolaczenieZGus_SavedSendLogin_Succeeds()
        Dim s = StartWithSendLogin("syrovel", "gus2024")

        Menu(s, "MenuSprawdzPolaczenie").PerformClick()

        Assert.Equal({"Test połączenia z GUS zakończony sukcesem."}, _dialogs.Texts)
        Assert.Equal({"Komunikacja z serwerem GUS"}, _dialogs.Captions)
    End Sub

    <Fact>
    Public Sub SprawdzPolaczenieZGus_WrongPasswordSaved_ShowsLoginError()
        Dim s = StartWithSendLogin("syrovel", "zle-haslo")

        Menu(s, "MenuSprawdzPolaczenie").PerformClick()

        Assert.Equal({"Błąd logowania do serwisu GUS. "}, _dialogs.Texts)
    End Sub

    <Fact>
    Public Sub SprawdzPolaczenieZGus_NoWebConf_StaysDisabled()
        WriteConf()
        WriteCourt("SOWA", "3", "RC")
        Dim s = Start()
        LogIn(s, "admin", "admin")

        Assert.True(Menu(s, "MenuDokument").Enabled)
        Assert.False(Menu(s, "MenuSprawdzPolaczenie").Enabled)
    End Sub
End Class
