' Builds the main window's start-up flow and keeps its menus in step with the login and court
' choice. Load reads the connection string from conf.xml, enables the connection test only when
' web_conf.xml exists, and restores a saved court from court.xml. It then opens either the
' configuration window, when conf.xml is missing, or the login window, whose result reaches
' login_SSS. The labels ifCourtChoose ("0" or "1", whether a court is chosen) and usergroupNumber
' (the group ID) act as shared state that login_SSS, court_SSS and conf_SSS read to decide which
' menus to enable. Choosing a court rewrites court.xml, so the next start skips the choice.
Imports System.ServiceModel
Imports System.Xml
Imports System.IO
Imports DALNORIO.Libs.EvbeRia
Namespace SYROVEL
Public Class start
    ''' <summary>
    ''' Filled once in start_Load and handed to every child window; it stays empty when conf.xml is
    ''' absent.
    ''' </summary>
    Dim _connectionString As String = ""
    Private WithEvents frmLogEvent As Logowanie.oknoLogowanie
    Private WithEvents frmConfEvent As Konfiguracja.oknoKonfiguracja

    ''' <summary>
    ''' Kept as a field so login_SSS can read UserName, GroupName and GroupID after login.
    ''' </summary>
    Private frmLogowanie As New Logowanie.oknoLogowanie
    ''' <summary>
    ''' Runs on every close of the main form except those made through End; answering No sets Cancel
    ''' so the window stays open.
    ''' </summary>
    Private Sub start_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim result = MessageBox.Show("Czy na pewno chcesz zakończyć działanie aplikacji ?" &
                             ". " & Environment.NewLine() &
                             Environment.NewLine() & "Zamknięcie programu spowoduje utratę niezapisanych danych.", "Wyjście", MessageBoxButtons.YesNo,
                             MessageBoxIcon.Question)

        If (result = DialogResult.No) Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the court panel near the bottom-right corner of the outer form size, 30 pixels from
    ''' the right and 75 from the bottom; for example, a width of 1024 and a panel width of 300 give
    ''' Left = 694.
    ''' </summary>
    Private Sub start_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        court_description_panel.Left = Me.Width - court_description_panel.Width - 30
        court_description_panel.Top = Me.Height - court_description_panel.Height - 75
    End Sub

    Private Sub start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If the box was unchecked, this raises CheckedChanged, which gives the panel its expanded
        ' height of 101.
        CheckBox1.Checked = True

        MenuWysylka.Visible = False
        MenuProgram.Enabled = False
        MenuDokument.Enabled = False

        ' "0" means no court is chosen yet. It becomes "1" when court.xml is read or when
        ' court_SSS accepts a choice, and other handlers compare it through CDbl.
        ifCourtChoose.Text = 0

        ' Shown modally, so the rest of loading waits until this window is closed.
        FrmInfo.ShowDialog()

        ' conf.xml is checked again below, before the login window is shown.
        Dim plikKonfiguracji As String = Application.StartupPath & "\conf.xml"


        If System.IO.File.Exists(plikKonfiguracji) Then

            Dim xmlDoc As New XmlDocument

            xmlDoc.Load(plikKonfiguracji)
            ' _connectionString stays empty when conf.xml is absent. A conf.xml without a
            ' dbConnection element makes Item(0) return Nothing, so Load throws here.
            _connectionString = xmlDoc.GetElementsByTagName("dbConnection").Item(0).InnerText

            xmlDoc = Nothing
        End If

        MenuSprawdzPolaczenie.Enabled = False
        Dim plikWysylki As String = Application.StartupPath & "\web_conf.xml"

        ' Only the file's presence is checked here; its contents are read when the menu item is
        ' clicked.
        If System.IO.File.Exists(plikWysylki) Then
            MenuSprawdzPolaczenie.Enabled = True
        End If

        Dim sad As String = Application.StartupPath & "\court.xml"


        ' A saved court makes the choice unnecessary: the labels are filled and the court-choice
        ' menu is hidden for the session. If any of the three elements is missing, Item(0) returns
        ' Nothing and reading InnerText throws.
        If System.IO.File.Exists(sad) Then
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(sad)

            LblSymbol.Text = xmlDoc.GetElementsByTagName("CourtSignature").Item(0).InnerText
            LblNumerWydzialu.Text = xmlDoc.GetElementsByTagName("CourtDepartmentNumber").Item(0).InnerText
            LblOznaczenieWydzialu.Text = xmlDoc.GetElementsByTagName("CourtDepartmentDescription").Item(0).InnerText
            ifCourtChoose.Text = 1

            xmlDoc = Nothing
            MenuWyborSadu.Visible = False

        End If


        ' Without conf.xml the login window is skipped, and only the configuration window is
        ' offered. No exitFormStatus handler is attached, so conf_SSS does not run when it closes.
        If Not System.IO.File.Exists(plikKonfiguracji) Then

            MessageBox.Show("Plik konfiguracji nie istnieje", "Komunikat",
             MessageBoxButtons.OK, MessageBoxIcon.Stop)
            MenuProgram.Enabled = True

            MenuUstawienie.Enabled = False
            MenuWyborSadu.Enabled = False


            WyjścieToolStripMenuItem.Enabled = True
            Dim confForm As New Konfiguracja.oknoKonfiguracja

            ' This branch runs only when conf.xml is absent, so the string passed here is empty.
            confForm.ConnectionString = _connectionString
            confForm.FormMain = Me
            ' False marks the start-up case; the Ustawienia menu passes True.
            confForm.StartStatus = False
            confForm.run(20, 20)

        Else
            ' Attach the handler before run so the login result reaches login_SSS.
            AddHandler frmLogowanie.ParamLoginReader, AddressOf login_SSS
            frmLogowanie.ConnectionString = _connectionString
            frmLogowanie.FormMain = Me
            frmLogowanie.run(100, 100)
        End If

    End Sub


    ''' <summary>
    ''' Handles the login window's ParamLoginReader event. The user, group and group ID are copied
    ''' to the status labels first, and court_SSS later reads the group from usergroupNumber. Group
    ''' 1 keeps the settings and court-choice menus; for every other group they are hidden, and
    ''' Dokument depends only on whether a court is chosen.
    ''' </summary>
    Private Sub login_SSS(ByVal sender As Object, e As Logowanie.ReaderEventHandler)
        TSUser.Text = frmLogowanie.UserName
        TSGroup.Text = frmLogowanie.GroupName
        usergroupNumber.Text = frmLogowanie.GroupID

        ' A failed or abandoned login ends the process at once with End, so the FormClosing
        ' confirmation is not shown.
        If Not e.GetReader Then
            End
        Else
            If frmLogowanie.GroupID = 1 Then
                ' A group 1 user with no saved court is sent straight to the court dictionary,
                ' with the other menus held disabled until court_SSS runs.
                If CDbl(ifCourtChoose.Text) = 0 Then
                    MenuProgram.Enabled = True
                    MenuUstawienie.Enabled = False
                    MenuWyborSadu.Enabled = False
                    MenuDokument.Enabled = False
                    Dim xForm As New Sady.slownikSady
                    AddHandler xForm.exitFormStatus, AddressOf court_SSS
                    xForm.UserName = TSUser.Text
                    xForm.ConnectionString = _connectionString
                    xForm.FormMain = Me
                    xForm.run(20, 20)
                Else
                    MenuProgram.Enabled = True
                    MenuDokument.Enabled = True
                End If

            Else
                MenuProgram.Enabled = True
                MenuUstawienie.Visible = False
                MenuWyborSadu.Visible = False
                If CDbl(ifCourtChoose.Text) = 1 Then
                    MenuDokument.Enabled = True
                Else
                    MenuDokument.Enabled = False
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Yes ends the process with End, which skips start_FormClosing, so the user is not asked a
    ''' second time.
    ''' </summary>
    Private Sub WyjścieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WyjścieToolStripMenuItem.Click
        Dim result = MessageBox.Show("Czy na pewno chcesz zakończyć działanie aplikacji ?" &
                             ". " & Environment.NewLine() &
                             Environment.NewLine() & "Zamknięcie programu spowoduje utratę niezapisanych danych.", "Wyjście", MessageBoxButtons.YesNo,
                             MessageBoxIcon.Question)

        If (result = DialogResult.Yes) Then
            End
        End If
    End Sub

    Private Sub UstawieniaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuUstawienie.Click
        ' Disabled while the configuration window is open; conf_SSS enables them again, Dokument
        ' only once a court is chosen.
        MenuUstawienie.Enabled = False
        MenuWyborSadu.Enabled = False
        MenuDokument.Enabled = False

        Dim xForm As New Konfiguracja.oknoKonfiguracja
        AddHandler xForm.exitFormStatus, AddressOf conf_SSS
        xForm.UserName = TSUser.Text
        xForm.ConnectionString = _connectionString
        xForm.FormMain = Me
        xForm.StartStatus = True
        xForm.run(20, 20)
    End Sub

    ''' <summary>
    ''' Runs when the configuration window opened from the Ustawienia menu reports that it has
    ''' closed. It re-enables the two menus that were disabled, and enables Dokument only when
    ''' ifCourtChoose is 1.
    ''' </summary>
    Private Sub conf_SSS(sender As Object, e As Konfiguracja.exitHandler)

        MenuUstawienie.Enabled = True
        MenuWyborSadu.Enabled = True
        MenuDokument.Enabled = (CDbl(ifCourtChoose.Text) = 1)
    End Sub

    ''' <summary>
    ''' The disabled menus are restored by court_SSS when the court dictionary closes.
    ''' </summary>
    Private Sub MenuWyborSadu_Click(sender As Object, e As EventArgs) Handles MenuWyborSadu.Click
        MenuProgram.Enabled = True
        MenuUstawienie.Enabled = False
        MenuWyborSadu.Enabled = False
        MenuDokument.Enabled = False

        Dim xForm As New Sady.slownikSady
        AddHandler xForm.exitFormStatus, AddressOf court_SSS
        xForm.UserName = TSUser.Text
        xForm.ConnectionString = _connectionString
        xForm.FormMain = Me
        xForm.run(20, 20)
    End Sub

    ''' <summary>
    ''' Runs when the court dictionary closes. A positive exit status updates the labels, sets the
    ''' flag to 1 and saves court.xml. Menus are then set by group. For example, if a group 1 user
    ''' cancels the first choice, the flag stays 0, so Settings and court choice return but Dokument
    ''' stays disabled. For any other group, all three menus stay disabled.
    ''' </summary>
    Private Sub court_SSS(sender As Object, e As Sady.exitHandler)

        If e.GetExitStatus Then

            LblSymbol.Text = e.GetCourtSymbol
            LblNumerWydzialu.Text = e.GetCourtNumber
            LblOznaczenieWydzialu.Text = e.GetCourtWydz
            ifCourtChoose.Text = 1

            Me.zapisz_wybor_sadu(LblSymbol.Text, LblNumerWydzialu.Text, LblOznaczenieWydzialu.Text)

        End If

        ' usergroupNumber holds the GroupID copied in login_SSS.
        If usergroupNumber.Text = 1 Then
            If CDbl(ifCourtChoose.Text) = 1 Then
                MenuUstawienie.Enabled = True
                MenuWyborSadu.Enabled = True
                MenuDokument.Enabled = True
            Else
                MenuUstawienie.Enabled = True
                MenuWyborSadu.Enabled = True
                MenuDokument.Enabled = False
            End If
        Else
            MenuUstawienie.Enabled = False
            MenuWyborSadu.Enabled = False
            MenuDokument.Enabled = False
        End If


    End Sub


    ''' <summary>
    ''' Rebuilds court.xml from scratch and overwrites it. The three court elements sit under
    ''' court/CourtConfiguration, with username and date as siblings of CourtConfiguration.
    ''' start_Load finds the elements by tag name alone, so the tag names must stay in step with it,
    ''' but the nesting need not.
    ''' </summary>
    Sub zapisz_wybor_sadu(ByVal symbol As String, ByVal numerWydzialu As String, ByVal oznaczenieWydzialu As String)

        Dim Node1 As XmlNode
        Dim Node2 As XmlNode
        Dim Node3 As XmlNode

        Dim xmlDox As New XmlDocument
        Dim objXMLDeclaration As XmlDeclaration
        Dim objXMLRoot As XmlElement
        objXMLDeclaration = xmlDox.CreateXmlDeclaration("1.0", "windows-1250", Nothing)
        xmlDox.AppendChild(objXMLDeclaration)
        objXMLRoot = xmlDox.CreateElement("court")
        xmlDox.AppendChild(objXMLRoot)
        Dim RootNode As XmlElement = xmlDox.CreateElement("CourtConfiguration")
        objXMLRoot.AppendChild(RootNode)
        Node1 = xmlDox.CreateElement("CourtSignature")
        Node1.InnerText = symbol
        Node2 = xmlDox.CreateElement("CourtDepartmentNumber")
        Node2.InnerText = numerWydzialu
        Node3 = xmlDox.CreateElement("CourtDepartmentDescription")
        Node3.InnerText = oznaczenieWydzialu


        Dim username As XmlNode = xmlDox.CreateElement("username")
        username.InnerText = TSUser.Text
        objXMLRoot.AppendChild(username)

        Dim dateNode As XmlNode = xmlDox.CreateElement("date")
        ' Now is converted to text in the current culture's date format.
        dateNode.InnerText = Now
        objXMLRoot.AppendChild(dateNode)



        RootNode.AppendChild(Node1)
        RootNode.AppendChild(Node2)
        RootNode.AppendChild(Node3)


        ' Overwrites any existing file; an I/O error is not caught here and passes up to
        ' court_SSS.
        xmlDox.Save(Application.StartupPath & "\court.xml")


    End Sub




    ''' <summary>
    ''' Any missing element in web_conf.xml, or any exception that escapes sprawdzPolaczenieGUS, is
    ''' caught below and shown as a plain message box.
    ''' </summary>
    Private Sub MenuSprawdzPolaczenie_Click(sender As Object, e As EventArgs) Handles MenuSprawdzPolaczenie.Click
        Dim plikWysylki As String = Application.StartupPath & "\web_conf.xml"
        If System.IO.File.Exists(plikWysylki) Then
            Try
                Dim xmlDoc As New XmlDocument
                Dim dd, u, n, h As String

                xmlDoc.Load(plikWysylki)
                dd = xmlDoc.GetElementsByTagName("date").Item(0).InnerText
                u = xmlDoc.GetElementsByTagName("username").Item(0).InnerText
                n = xmlDoc.GetElementsByTagName("login").Item(0).InnerText
                h = xmlDoc.GetElementsByTagName("hash").Item(0).InnerText

                xmlDoc = Nothing

                MenuSprawdzPolaczenie.Enabled = True

                ' Only the login and hash values are passed on to the connection test.
                sprawdzPolaczenieGUS(n, h)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            MsgBox("Proszę podać login i hasło do wysyłki")
        End If

    End Sub

    ''' <summary>
    ''' Opens the document catalogue and shows the current court labels in its status bar, which are
    ''' empty until a court is chosen.
    ''' </summary>
    Private Sub MenuObslugaDokumentow_Click(sender As Object, e As EventArgs) Handles MenuObslugaDokumentow.Click
        Dim xForm As New FrmKatalogAktow

        xForm.ConnectionString = _connectionString
        xForm.FormMain = Me

        xForm.ToolStripStatusLabel1.Text = LblSymbol.Text
        xForm.ToolStripStatusLabel2.Text = LblNumerWydzialu.Text
        xForm.ToolStripStatusLabel3.Text = LblOznaczenieWydzialu.Text
        xForm.run(20, 20)

    End Sub

    ''' <summary>
    ''' Tests the upload service in three calls: Zaloguj returns a session identifier,
    ''' GetStatusSesji must return 1, and then Wyloguj ends the session. If login fails, the client
    ''' is aborted and the method returns before the second Try, so its Finally does not run. A
    ''' status other than 1 is reported as a login error, and Wyloguj is not called.
    ''' </summary>
    Sub sprawdzPolaczenieGUS(login As String, haslo As String)
        Dim client As New proxy.UslugaWysylkiDanychSoapClient
        Dim identyfikatorSesji As String = ""
        Dim komunikat As String = ""
        Try
            identyfikatorSesji = client.Zaloguj(login, haslo)
        Catch ex As Exception
            komunikat = ex.Message
            MessageBox.Show(komunikat, "Komunikacja z serwerem GUS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            client.Abort()
            Exit Sub
        End Try

        Try
            Dim statusSesji As Integer = client.GetStatusSesji(identyfikatorSesji)

            If statusSesji <> 1 Then
                komunikat = "Błąd logowania do serwisu GUS. "
                MessageBox.Show(komunikat, "Komunikacja z serwerem GUS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                client.Wyloguj(identyfikatorSesji)
                komunikat = "Test połączenia z GUS zakończony sukcesem."
                MessageBox.Show(komunikat, "Komunikacja z serwerem GUS", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Finally
            ' A faulted channel must be aborted, because Close on a faulted WCF client throws;
            ' otherwise Close shuts the channel down in the normal way.
            If client.State = CommunicationState.Faulted Then
                client.Abort()
            Else
                client.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Switches the panel between its expanded height of 101 and a collapsed height of 27. Top is
    ''' recomputed with the same 75-pixel offset as start_Resize, so the bottom edge stays in place.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then

            court_description_panel.Height = 101
            court_description_panel.Top = Me.Height - court_description_panel.Height - 75
        Else
            court_description_panel.Height = 27
            court_description_panel.Top = Me.Height - court_description_panel.Height - 75
        End If
    End Sub
End Class
End Namespace
