Imports System.Data.SqlClient
Imports System.Xml

Public Class frmKonfiguracja
    ''' <summary>
    ''' Signature shared with the wrapper window, so the wrapper can re-raise this form's exit event
    ''' with the same exitHandler argument.
    ''' </summary>
    Public Delegate Sub konf_exitHandler(ByVal sender As Object, ByVal e As exitHandler)
    ''' <summary>
    ''' Raised once the form has closed, always with an exit status of True.
    ''' </summary>
    Public Event exitFormStatus As konf_exitHandler

    ''' <summary>
    ''' Used by ReadUsers, NewUser, DeleteUser and ChangeUser, so it must be set before the users
    ''' tab is opened. The connection tab builds its own string and does not change this value.
    ''' </summary>
    Dim _connectionString As String = ""
    ''' <summary>
    ''' When False at load time, the options menu and the window's control box are disabled.
    ''' </summary>
    Dim _startStatus As Boolean
    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
        End Set
    End Property

    Public Property StartStatus() As Boolean
        Get
            Return _startStatus
        End Get
        Set(ByVal value As Boolean)
            _startStatus = value
        End Set
    End Property
    ''' <summary>
    ''' Closing the form by any route reports True to subscribers. The wrapper forwards it with
    ''' itself as sender.
    ''' </summary>
    Private Sub frmKonfiguracja_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent exitFormStatus(Me, New exitHandler(True))
    End Sub

    ''' <summary>
    ''' Starts with the user editor locked, then fills the database tab from conf.xml and the sender
    ''' tab from web_conf.xml next to the executable. Either file may be missing; its fields then
    ''' keep their defaults.
    ''' </summary>
    Private Sub frmKonfiguracja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UżytkownicyToolStripMenuItem.Visible = False
        ' Item order matters: index 0 is Operator and 1 is Administrator, the same numbering that
        ' ReadUsers maps from the grupa column and that bOK_Click saves as tGrupa.SelectedIndex.
        tGrupa.Items.Clear()
        tGrupa.Items.Add("Operator")
        tGrupa.Items.Add("Administrator")
        tID.Enabled = False
        tHaslo.Enabled = False
        tHaslo2.Enabled = False
        tGrupa.Enabled = False
        tNazwa.Enabled = False
        ChkWygasa.Enabled = False
        bAnuluj.Visible = False
        bOK.Visible = False

        Dim conString As String
        Dim xml As New XmlDocument
        Dim xml2 As New XmlDocument
        Dim xmlFile As String
        Dim xmlFile2 As String

        xmlFile = Application.StartupPath & "\conf.xml"
        If System.IO.File.Exists(xmlFile) Then
            xml.Load(xmlFile)
            ' Each tag is looked up anywhere in the document and its first match is used, so the
            ' element's position in the file does not matter. A missing tag makes Item(0) return
            ' Nothing and the InnerText access throw, and this block has no Try.
            conString = xml.GetElementsByTagName("dbConnection").Item(0).InnerText
            ost_zm_data.Text = xml.GetElementsByTagName("date").Item(0).InnerText
            ost_zm_user.Text = xml.GetElementsByTagName("username").Item(0).InnerText
            ' An empty connection string leaves the server, database and login fields blank.
            If conString.Length > 0 Then
                Dim sqlBuilder As New SqlConnectionStringBuilder
                sqlBuilder.ConnectionString = conString

                ' Each field is filled only when its key is present in the stored string, so a
                ' Windows-authentication string leaves the SQL login and password empty.
                If sqlBuilder.ContainsKey("Data Source") Then
                    TxtServerName.Text = sqlBuilder.Item("Data Source")
                End If

                If sqlBuilder.ContainsKey("Initial Catalog") Then
                    TxtDBName.Text = sqlBuilder.Item("Initial Catalog")
                End If

                ' "true" and "sspi" in any letter case select Windows authentication; any other
                ' value selects SQL. Setting a radio button runs its CheckedChanged handler here,
                ' and that handler enables or clears the login fields.
                If sqlBuilder.ContainsKey("Integrated Security") Then
                    If sqlBuilder.Item("Integrated Security").ToString.ToLower = "true" Or _
                    sqlBuilder.Item("Integrated Security").ToString.ToLower = "sspi" Then
                        RBWindows.Checked = True
                    Else
                        RBSql.Checked = True
                    End If
                End If

                If sqlBuilder.ContainsKey("User ID") Then
                    TxtSqlLogin.Text = sqlBuilder.Item("User ID")
                End If

                If sqlBuilder.ContainsKey("Pwd") Then
                    TxtSqlPassword.Text = sqlBuilder.Item("Pwd")
                End If

                ' Shows the string exactly as it was read from the file, not a copy rebuilt by the
                ' builder.
                LBViewConnectionString.Text = conString
            End If
            xml = Nothing
        End If

        xmlFile2 = Application.StartupPath & "\web_conf.xml"
        TxtSendID.Text = ""
        TxtSendPass1.Text = ""
        TxtSendPass2.Text = ""
        BtSaveSend.Enabled = False
        ' The sender file is read inside a Try, so a broken or incomplete file only shows a
        ' message and leaves the fields as they are.
        If System.IO.File.Exists(xmlFile2) Then
            ''wczytaj dane do kontrolek

            Try
                xml2.Load(xmlFile2)
                LblDataZmiany.Text = xml2.GetElementsByTagName("date").Item(0).InnerText
                LblUser.Text = xml2.GetElementsByTagName("username").Item(0).InnerText
                TxtSendID.Text = xml2.GetElementsByTagName("login").Item(0).InnerText
                TxtSendPass1.Text = xml2.GetElementsByTagName("hash").Item(0).InnerText
                ' Putting the same stored text into both password boxes makes them match.
                ' TxtSendID_TextChanged then enables BtSaveSend, provided the login and the
                ' password are not empty.
                TxtSendPass2.Text = TxtSendPass1.Text
                xml2 = Nothing
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        End If

        ' Must run after the form is configured: StartStatus is read only once, during load.
        If Not _startStatus Then
            OpcjeToolStripMenuItem.Enabled = False
            ControlBox = False
        End If
    End Sub

    ''' <summary>
    ''' Cancels an add or edit. It locks the editor again and restores the fields from the selected
    ''' grid row, so this needs a selected row.
    ''' </summary>
    Private Sub bAnuluj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAnuluj.Click
        tID.Enabled = False
        tHaslo.Enabled = False
        tHaslo2.Enabled = False
        tGrupa.Enabled = False
        tNazwa.Enabled = False
        ChkWygasa.Enabled = False
        bAnuluj.Enabled = False
        bAnuluj.Visible = False
        bOK.Visible = False
        bOK.Enabled = False

        ' Grid columns, as ReadUsers fills them: 0 id, 1 password, 2 group label, 3 name, 4
        ' system-account flag, 5 group number, 6 expiry flag.
        tID.Text = DataGridView1.SelectedRows(0).Cells(0).Value
        tHaslo.Text = DataGridView1.SelectedRows(0).Cells(1).Value
        tHaslo2.Text = DataGridView1.SelectedRows(0).Cells(1).Value
        tGrupa.Text = DataGridView1.SelectedRows(0).Cells(2).Value
        tNazwa.Text = DataGridView1.SelectedRows(0).Cells(3).Value
        ' Column 6 holds the wygasa value. Only 1 checks the expiry box.
        If DataGridView1.SelectedRows(0).Cells(6).Value = 1 Then
            ChkWygasa.Checked = True
        Else
            ChkWygasa.Checked = False
        End If
        DataGridView1.Enabled = True
        UżytkownicyToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the editor. klik = "dodaj" inserts a new account and any other value updates the
    ''' account whose id is in tID. Both paths lock the editor and reload the grid afterwards.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim identyfikator As String = ""
        identyfikator = DataGridView1.Rows(0).Cells(0).Value

        Dim czyWygasa As Integer
        ' The checkbox is stored as the integer 1 or 0 in the wygasa column.
        If ChkWygasa.Checked Then
            czyWygasa = 1
        Else
            czyWygasa = 0
        End If

        If klik = "dodaj" Then
            Dim ok As New Boolean
            ' Case-insensitive duplicate check over all grid rows. For example, an existing "jan"
            ' and a typed "JAN" both become "JAN" under UCase, so the save is refused and focus
            ' returns to tID.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ok = UCase(tID.Text) = UCase(DataGridView1.Rows(i).Cells(0).Value)
                If ok Then
                    MessageBox.Show("Konto użytkownika """ & tID.Text & """ istnieje, podaj inną nazwę.")
                    tID.Focus()
                    Exit Sub
                End If
            Next

            ' The group is saved as the combo index, 0 or 1. The editor is locked and the grid
            ' reloaded even when the insert fails, because NewUser reports its own error.
            ok = NewUser(tID.Text, tHaslo.Text, tGrupa.SelectedIndex, tNazwa.Text, czyWygasa)
            If ok Then MessageBox.Show("Konto użytkownika """ & tID.Text & """ zostało dopisane.")
            tID.Enabled = False
            tHaslo.Enabled = False
            tHaslo2.Enabled = False
            tGrupa.Enabled = False
            tNazwa.Enabled = False
            ChkWygasa.Enabled = False
            bAnuluj.Enabled = False
            bOK.Enabled = False
            bAnuluj.Visible = False
            bOK.Visible = False

            ' The rows are cleared before ReadUsers so the list is rebuilt from the database. That
            ' also drops any unsaved edits.
            DataGridView1.Rows.Clear()
            ReadUsers()
            DataGridView1.Enabled = True
        Else
            Dim c As Boolean
            ' tID is disabled during an edit, so the id sent here is the one loaded from the
            ' selected row. That id is the key in the UPDATE's WHERE clause.
            c = ChangeUser(tID.Text, tHaslo.Text, tGrupa.SelectedIndex, tNazwa.Text, czyWygasa)
            If c Then MessageBox.Show("Dane użytkownika """ & tID.Text & """ zostały zmienione.")
            tID.Enabled = False
            tHaslo.Enabled = False
            tHaslo2.Enabled = False
            tGrupa.Enabled = False
            tNazwa.Enabled = False
            ChkWygasa.Enabled = False
            bAnuluj.Enabled = False
            bOK.Enabled = False
            bAnuluj.Visible = False
            bOK.Visible = False

            DataGridView1.Rows.Clear()
            ReadUsers()
            DataGridView1.Enabled = True
        End If

        UżytkownicyToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Reloads the grid from the uzytkownicy table, sorted by id. Any error is shown in a message
    ''' box and leaves the grid empty or part-filled.
    ''' </summary>
    Public Sub ReadUsers()
        ' Lets pending window messages run, such as the tab switch repaint, before the blocking
        ' query starts.
        Application.DoEvents()
        Dim con As New SqlConnection(_connectionString)
        Dim com As New SqlCommand
        Dim dr As SqlDataReader
        Dim identyfikator As String
        Dim passwdsql As String
        Dim group As Integer
        Dim nazwa As String
        Dim systemKonto As Integer
        Dim groupString As String
        Dim czyWygasa As Integer

        ' Clearing the rows raises SelectionChanged with no selected row; that handler catches the
        ' resulting error and exits.
        DataGridView1.Rows.Clear()
        com.CommandType = CommandType.Text
        com.CommandText = "SELECT * FROM uzytkownicy ORDER BY identyfikator"
        com.Connection = con

        Try
            con.Open()
            dr = com.ExecuteReader()
            If dr.HasRows Then
                identyfikator = ""
                passwdsql = ""
                group = 0
                nazwa = ""
                systemKonto = 0
                groupString = ""
                czyWygasa = 0
                While dr.Read()
                    identyfikator = dr("identyfikator").ToString
                    passwdsql = dr("haslo").ToString
                    group = dr("grupa")
                    ' Maps the stored group number to the label shown in column 2. The raw number
                    ' is still kept in column 5.
                    Select Case group
                        Case 0
                            groupString = "Operator"
                        Case 1
                            groupString = "Administrator"
                    End Select

                    nazwa = dr("nazwa").ToString
                    systemKonto = dr("konto_systemowe")
                    czyWygasa = dr("wygasa")
                    ' Column order here defines the indexes that every other handler reads: 0 id,
                    ' 1 password, 2 label, 3 name, 4 konto_systemowe, 5 group, 6 wygasa.
                    DataGridView1.Rows.Add(identyfikator, passwdsql, groupString, nazwa, systemKonto, group, czyWygasa)
                End While
            End If
            dr.Close()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Sub

#Region "Metody Update DataBase"
    ''' <summary>
    ''' Inserts one account with parameterized values and the current time as data_utworzenia.
    ''' Returns True if the command ran; on any exception it shows the message and returns False.
    ''' </summary>
    Public Function NewUser(id As String, pass As String, group As Integer, name As String, wygasa As Integer) As Boolean
        Dim status As Boolean = False
        Dim Connection As New SqlConnection(_connectionString)
        Dim Command As New SqlCommand
        Command.CommandType = CommandType.Text
        Command.CommandText = "INSERT INTO uzytkownicy (identyfikator, haslo, grupa, nazwa, data_utworzenia, konto_systemowe, wygasa) " &
                              "VALUES (@identyfikator, @haslo, @grupa, @nazwa, @data_utworzenia, @konto_systemowe, @wygasa)"
        Command.Parameters.Clear()
        Command.Parameters.AddWithValue("@identyfikator", id)
        Command.Parameters.AddWithValue("@haslo", pass)
        Command.Parameters.AddWithValue("@grupa", group)
        Command.Parameters.AddWithValue("@nazwa", name)
        Command.Parameters.AddWithValue("@data_utworzenia", Now)
        ' Accounts created here always get konto_systemowe = 0, so they can later be deleted and
        ' have their group changed.
        Command.Parameters.AddWithValue("@konto_systemowe", 0)
        Command.Parameters.AddWithValue("@wygasa", wygasa)
        Command.Connection = Connection
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
            Connection.Close()
            status = True
        Catch ex As Exception
            If Connection.State = ConnectionState.Open Then Connection.Close()
            MessageBox.Show(ex.Message, "Dodanie nowego użytkownika")
            status = False
        End Try
        Return status
    End Function

    ''' <summary>
    ''' Deletes by id and returns True whenever the command runs without an exception, even if no
    ''' row matched, because the affected-row count is not checked.
    ''' </summary>
    Public Function DeleteUser(id As String) As Boolean
        Dim status As Boolean = False
        Dim Connection As New SqlConnection(_connectionString)
        Dim Command As New SqlCommand
        Command.CommandType = CommandType.Text
        Command.CommandText = "DELETE FROM uzytkownicy WHERE identyfikator=@identyfikator"
        Command.Parameters.AddWithValue("@identyfikator", id)
        Command.Connection = Connection
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
            Connection.Close()
            status = True
        Catch ex As Exception
            If Connection.State = ConnectionState.Open Then Connection.Close()
            MessageBox.Show(ex.Message, "Usunięcie użytkownika")
            status = False
        End Try
        Return status
    End Function

    ''' <summary>
    ''' Updates password, group, name, expiry flag and data_zmiany for one id. Parameters are
    ''' matched by name, so the order of the AddWithValue calls does not have to follow the SQL
    ''' text.
    ''' </summary>
    Public Function ChangeUser(id As String, pass As String, group As Integer, name As String, wygasa As Integer) As Boolean
        Dim status As Boolean = False
        Dim Connection As New SqlConnection(_connectionString)
        Dim Command As New SqlCommand

        Command.CommandType = CommandType.Text
        Command.CommandText = "UPDATE uzytkownicy SET " & _
                                "haslo=@haslo, grupa=@grupa, nazwa=@nazwa, data_zmiany=@data_zmiany, wygasa=@wygasa " & _
                                "WHERE identyfikator=@identyfikator"
        Command.Parameters.Clear()
        Command.Parameters.AddWithValue("@haslo", pass)
        Command.Parameters.AddWithValue("@grupa", group)
        Command.Parameters.AddWithValue("@nazwa", name)
        Command.Parameters.AddWithValue("@data_zmiany", Now)
        Command.Parameters.AddWithValue("@identyfikator", id)
        Command.Parameters.AddWithValue("@wygasa", wygasa)
        Command.Connection = Connection
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
            Connection.Close()
            status = True
        Catch ex As Exception
            If Connection.State = ConnectionState.Open Then Connection.Close()
            MessageBox.Show(ex.Message, "Modyfikacja danych użytkownika")
            status = False
        End Try
        Return status
    End Function
#End Region

    ''' <summary>
    ''' Copies the selected row into the editor and sets which menu actions are allowed. With no
    ''' selected row, for example while the grid is being cleared, SelectedRows(0) throws and the
    ''' Catch returns quietly.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

        Try
            tID.Text = DataGridView1.SelectedRows(0).Cells(0).Value
            tHaslo.Text = DataGridView1.SelectedRows(0).Cells(1).Value
            tHaslo2.Text = DataGridView1.SelectedRows(0).Cells(1).Value
            tGrupa.Text = DataGridView1.SelectedRows(0).Cells(2).Value
            tNazwa.Text = DataGridView1.SelectedRows(0).Cells(3).Value

            ' Column 4 = 1 marks a system account. Delete is disabled for it, while Add and Change
            ' stay enabled in both branches.
            If DataGridView1.SelectedRows(0).Cells(4).Value = 1 Then
                UsuńToolStripMenuItem.Enabled = False
                DodajToolStripMenuItem.Enabled = True
                ZmieńToolStripMenuItem.Enabled = True
            Else
                UsuńToolStripMenuItem.Enabled = True
                DodajToolStripMenuItem.Enabled = True
                ZmieńToolStripMenuItem.Enabled = True
            End If

            If DataGridView1.SelectedRows(0).Cells(6).Value = 1 Then
                ChkWygasa.Checked = True
            Else
                ChkWygasa.Checked = False
            End If

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Opens the editor for a new account. bOK starts disabled and is enabled by the TextChanged
    ''' handlers only when the id is filled and both password boxes hold the same non-empty text.
    ''' </summary>
    Private Sub NowyUżytkownikToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DodajToolStripMenuItem.Click
        UżytkownicyToolStripMenuItem.Enabled = False
        klik = "dodaj"
        PictureBox1.Visible = False
        DataGridView1.Enabled = False
        tID.Enabled = True
        tHaslo.Enabled = True
        tHaslo2.Enabled = True
        tGrupa.Enabled = True
        tNazwa.Enabled = True

        tID.Text = ""
        ' Changing tHaslo fires tHaslo_TextChanged, which also empties tHaslo2, so both password
        ' boxes start blank.
        tHaslo.Text = ""
        tGrupa.SelectedIndex = 0
        tNazwa.Text = ""

        bAnuluj.Enabled = True
        bOK.Enabled = False
        bAnuluj.Visible = True
        bOK.Visible = True
        ' New accounts start with the expiry box checked, so they are saved with wygasa = 1 unless
        ' the user unchecks it.
        ChkWygasa.Checked = True
        ChkWygasa.Enabled = True
        tID.Focus()
    End Sub

    ''' <summary>
    ''' Column 4 is checked again here, as well as through the disabled menu item. The id passed to
    ''' DeleteUser is tID, which SelectionChanged keeps equal to the selected row.
    ''' </summary>
    Private Sub KasujToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsuńToolStripMenuItem.Click
        Dim systemKonto As Integer = DataGridView1.SelectedRows(0).Cells(4).Value
        If systemKonto = 1 Then
            MessageBox.Show("Konto administratora nie może być skasowane.")
            Exit Sub
        End If

        Dim ok As Boolean = DeleteUser(tID.Text)
        If ok Then
            MessageBox.Show("Konto użytkownika """ & tID.Text & """ zostało usunięte.")
            DataGridView1.Rows.Clear()
            ReadUsers()
        End If

    End Sub

    ''' <summary>
    ''' Editor mode set by the Add and Change menu items. bOK_Click treats only "dodaj" as an
    ''' insert; every other value, including the initial Nothing, means an update.
    ''' </summary>
    Dim klik As String
    ''' <summary>
    ''' Opens the editor for the selected account. The id stays locked because it is the update key.
    ''' </summary>
    Private Sub ZmieńToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZmieńToolStripMenuItem.Click
        UżytkownicyToolStripMenuItem.Enabled = False
        klik = "zmien"
        DataGridView1.Enabled = False
        tID.Enabled = False
        tHaslo.Enabled = True
        tHaslo2.Enabled = True
        ' A system account keeps its group and expiry flag; only its password and name can be
        ' changed.
        If DataGridView1.SelectedRows(0).Cells(4).Value = 1 Then
            tGrupa.Enabled = False
            ChkWygasa.Enabled = False
        Else
            tGrupa.Enabled = True
            ChkWygasa.Enabled = True
        End If

        tNazwa.Enabled = True
        bAnuluj.Enabled = True
        ' bOK is enabled at once because both password boxes still hold the same loaded value.
        ' Typing in tHaslo empties tHaslo2 and disables bOK until the confirmation is typed again.
        bOK.Enabled = True
        bAnuluj.Visible = True
        bOK.Visible = True
        tHaslo.Focus()
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry, so typing replaces the current value.
    ''' </summary>
    Private Sub tHaslo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tID.GotFocus, tHaslo.GotFocus, tNazwa.GotFocus, tHaslo2.GotFocus
        Dim t As TextBox
        t = sender
        t.SelectAll()
    End Sub

    ''' <summary>
    ''' Up and Down arrows act as Shift+Tab and Tab, moving focus through the tab order.
    ''' </summary>
    Private Sub tHaslo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tID.KeyDown, tHaslo.KeyDown, tNazwa.KeyDown, tHaslo2.KeyDown
        If e.KeyCode = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If

        If e.KeyCode = Keys.Down Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus along the chain: id, password, confirmation, expiry box. tGrupa's Enter
    ''' goes to the name field, and the name field's Enter goes to OK or Cancel.
    ''' </summary>
    Private Sub tHaslo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tHaslo.KeyPress
        If e.KeyChar = vbCr Then
            tHaslo2.Focus()
        End If
    End Sub


    Private Sub tID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tID.KeyPress
        If e.KeyChar = vbCr Then
            tHaslo.Focus()
        End If
    End Sub

    Private Sub tHaslo2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tHaslo2.KeyPress
        If e.KeyChar = vbCr Then
            ChkWygasa.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Goes to OK only when it is enabled; otherwise goes to Cancel.
    ''' </summary>
    Private Sub tNazwa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tNazwa.KeyPress
        If e.KeyChar = vbCr Then
            If bOK.Enabled Then
                bOK.Focus()
            Else
                bAnuluj.Focus()
            End If
        End If
    End Sub

    Private Sub tHaslo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tID.Leave, tHaslo.Leave, tHaslo2.Leave, tNazwa.Leave
        Dim t As TextBox
        t = sender
    End Sub

    ''' <summary>
    ''' Any change to the password empties the confirmation. With tHaslo2 empty, the length test
    ''' below always disables bOK, and the match icon shows only when tHaslo is empty too.
    ''' </summary>
    Private Sub tHaslo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tHaslo.TextChanged
        tHaslo2.Text = ""
        If tHaslo.Text = tHaslo2.Text Then
            PictureBox1.Visible = True
        Else
            PictureBox1.Visible = False
        End If


        ' Rule shared with tID_TextChanged and tHaslo2_TextChanged: id, password and confirmation
        ' must all be non-empty and the two passwords equal. For example, id "ala" with "x1" twice
        ' enables OK, while "x1" and "x" disables it.
        If tID.Text.Length > 0 And tHaslo.Text.Length > 0 And tHaslo2.Text.Length > 0 And tHaslo.Text = tHaslo2.Text Then
            bOK.Enabled = True
        Else
            bOK.Enabled = False
        End If
    End Sub

    Private Sub tGrupa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tGrupa.KeyPress
        If e.KeyChar = vbCr Then
            tNazwa.Focus()
        End If
    End Sub

    Private Sub tID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tID.TextChanged
        If tID.Text.Length > 0 And tHaslo.Text.Length > 0 And tHaslo2.Text.Length > 0 And tHaslo.Text = tHaslo2.Text Then
            bOK.Enabled = True
        Else
            bOK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows PictureBox1 while the two password boxes match and re-checks the OK rule each time the
    ''' confirmation changes.
    ''' </summary>
    Private Sub tHaslo2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tHaslo2.TextChanged
        If tHaslo.Text = tHaslo2.Text Then
            PictureBox1.Visible = True
        Else
            PictureBox1.Visible = False
        End If

        If tID.Text.Length > 0 And tHaslo.Text.Length > 0 And tHaslo2.Text.Length > 0 And tHaslo.Text = tHaslo2.Text Then
            bOK.Enabled = True
        Else
            bOK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The users menu is shown only on tab index 2, and opening that tab reloads the grid from the
    ''' database each time.
    ''' </summary>
    Private Sub zakladki_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles zakladki.Click
        Select Case zakladki.SelectedIndex
            Case 0
                UżytkownicyToolStripMenuItem.Visible = False
            Case 1
                UżytkownicyToolStripMenuItem.Visible = False
            Case 2
                UżytkownicyToolStripMenuItem.Visible = True
                ReadUsers()
        End Select

    End Sub

    ''' <summary>
    ''' Windows authentication needs no SQL credentials, so the login and password are disabled and
    ''' emptied before the save rule is checked again.
    ''' </summary>
    Private Sub RBWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWindows.CheckedChanged
        If RBWindows.Checked Then
            TxtSqlLogin.Enabled = False
            TxtSqlPassword.Enabled = False
            TxtSqlLogin.Text = ""
            TxtSqlPassword.Text = ""
            SprawdzSaveButton()
        End If
    End Sub


    Private Sub RBSql_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSql.CheckedChanged
        If RBSql.Checked Then
            TxtSqlLogin.Enabled = True
            TxtSqlPassword.Enabled = True
            SprawdzSaveButton()
            TxtSqlLogin.Focus()
            TxtSqlLogin.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Enables saving the connection when the server and database names are filled and, for SQL
    ''' authentication, the login and password are filled too. For example, server "srv", database
    ''' "db", SQL mode with an empty password leaves the button disabled.
    ''' </summary>
    Public Sub SprawdzSaveButton()
        If TxtServerName.Text.Length > 0 And TxtDBName.Text.Length > 0 Then
            If RBWindows.Checked Then
                BTSaveConnection.Enabled = True
            Else
                If TxtSqlLogin.Text.Length > 0 And TxtSqlPassword.Text.Length > 0 Then
                    BTSaveConnection.Enabled = True
                Else
                    BTSaveConnection.Enabled = False
                End If
            End If
        Else
            BTSaveConnection.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from server to database name. From the SQL login it goes to the password,
    ''' and from the password back to the database name.
    ''' </summary>
    Private Sub TxtServerName_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtServerName.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtDBName.Focus()
            TxtDBName.SelectAll()
        End If
    End Sub

    Private Sub TxtSqlLogin_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSqlLogin.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtSqlPassword.Focus()
            TxtSqlPassword.SelectAll()
        End If
    End Sub

    Private Sub TxtSqlPassword_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSqlPassword.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtDBName.Focus()
            TxtDBName.SelectAll()
        End If
    End Sub

    Private Sub TxtDBName_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDBName.KeyUp
        ' Enter jumps to the save button only when the current fields allow saving.
        If e.KeyCode = Keys.Enter And BTSaveConnection.Enabled Then
            BTSaveConnection.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One handler for all four connection fields, so the save button always reflects their current
    ''' contents.
    ''' </summary>
    Private Sub TxtServerName_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtServerName.TextChanged, TxtDBName.TextChanged, TxtSqlLogin.TextChanged, TxtSqlPassword.TextChanged
        SprawdzSaveButton()
    End Sub

    ''' <summary>
    ''' Builds a connection string from the fields, opens and closes a test connection, and writes
    ''' the string to conf.xml only if the test succeeds. A failed test shows the error and
    ''' re-enables the button.
    ''' </summary>
    Private Sub BTSaveConnection_Click(sender As System.Object, e As System.EventArgs) Handles BTSaveConnection.Click
        Dim cs As String = ""
        If RBWindows.Checked Then
            ' The key names written here, Data Source, Initial Catalog, Integrated Security, User
            ' ID and Pwd, are the ones Load looks for when it reads the file back.
            cs = "Data Source=" & TxtServerName.Text & ";Initial Catalog=" & TxtDBName.Text & ";Integrated Security=SSPI"
        Else
            cs = "Data Source=" & TxtServerName.Text & ";Initial Catalog=" & TxtDBName.Text _
                & ";Persist Security Info=True;User ID=" & TxtSqlLogin.Text & ";Pwd=" & TxtSqlPassword.Text
        End If

        LBViewConnectionString.Text = cs
        ' Disabled during the test so it cannot be clicked twice; each path that returns normally
        ' enables it again.
        BTSaveConnection.Enabled = False
        Dim con As New SqlClient.SqlConnection(cs)
        Dim status As Boolean = False
        Try
            con.Open()
            con.Close()
            con = Nothing
            ' saveToFile_conf returns True when writing failed. In that case the button is
            ' re-enabled and the form stays open.
            status = saveToFile_conf(cs)

            If status Then
                BTSaveConnection.Enabled = True
                Exit Sub
            End If

            MessageBox.Show(
                "Połączenie poprawne. Parametry zostały zapisane." & vbCrLf & vbCrLf & _
                "Proszę zamknąć aplikacji, a następnie uruchomić ponownie w celu aktualizacji konfiguracji.",
                "Komunikat", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After a successful save the form is disposed. The running application keeps its old
            ' connection until restart, as the message says.
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show("Błąd połączenia z bazą danych" & vbCrLf & vbCrLf & ex.Message,
                            "Komunikat",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            If con.State = ConnectionState.Open Then
                con.Close()
                con = Nothing
            End If
        End Try

        BTSaveConnection.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes conf.xml with root conf holding username, date and a dbParam element that contains
    ''' dbConnection. Returns True only when the write threw, after showing the error.
    ''' </summary>
    Public Function saveToFile_conf(cs As String) As Boolean
        Dim status As Boolean = False
        Dim xmlDoc As New XmlDocument
        ' Declares windows-1250 as the file encoding; Save writes the file using the encoding
        ' named in this declaration.
        Dim xmlDecl As XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "windows-1250", Nothing)
        xmlDoc.AppendChild(xmlDecl)

        Dim xmlRoot As XmlElement = xmlDoc.CreateElement("conf")
        xmlDoc.AppendChild(xmlRoot)

        Dim xmlDocEl As XmlElement
        xmlDocEl = xmlDoc.CreateElement("dbParam")


        Dim xmlDocCS As XmlNode
        xmlDocCS = xmlDoc.CreateElement("dbConnection")

        xmlDocCS.InnerText = cs
        xmlDocEl.AppendChild(xmlDocCS)

        Dim xmlDocUS As XmlNode
        xmlDocUS = xmlDoc.CreateElement("username")
        ' The user name is taken from the form's TSUserName label, which the wrapper fills before
        ' showing the form.
        xmlDocUS.InnerText = TSUserName.Text
        xmlRoot.AppendChild(xmlDocUS)

        Dim xmlDate As XmlNode
        xmlDate = xmlDoc.CreateElement("date")
        xmlDate.InnerText = Now
        xmlRoot.AppendChild(xmlDate)

        ' dbParam is added after username and date. Load finds elements by tag name, so this order
        ' does not matter when the file is read.
        xmlRoot.AppendChild(xmlDocEl)

        Try
            xmlDoc.Save(Application.StartupPath + "\conf.xml")
        Catch ex As Exception
            status = True
            MessageBox.Show("Błąd zapisu do pliku konfiguracyjnego" & vbCrLf & vbCrLf & ex.Message,
                            "Komunikat",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try


        Return status
    End Function

    ''' <summary>
    ''' Runs after Load, so the server field gets focus unless a later handler moves it.
    ''' </summary>
    Private Sub frmKonfiguracja_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TxtServerName.Focus()
    End Sub

    ''' <summary>
    ''' Menu shortcuts pick the tab directly. The users menu is shown only with the users tab, as
    ''' zakladki_Click does.
    ''' </summary>
    Private Sub UstawieniaBazyDanychToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UstawieniaBazyDanychToolStripMenuItem.Click
        zakladki.SelectedIndex = 0
        UżytkownicyToolStripMenuItem.Visible = False
    End Sub

    Private Sub UwierzytelnienieWysyłkiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UwierzytelnienieWysyłkiToolStripMenuItem.Click
        zakladki.SelectedIndex = 1
        UżytkownicyToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' Opening the users tab from the menu also reloads the grid.
    ''' </summary>
    Private Sub UżytkownicyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UżytkownicyToolStripMenuItem1.Click
        zakladki.SelectedIndex = 2
        UżytkownicyToolStripMenuItem.Visible = True
        ReadUsers()
    End Sub

    ''' <summary>
    ''' GetCurrentParent returns Nothing when the item is not in any strip, and the null-conditional
    ''' call then does nothing.
    ''' </summary>
    Private Sub UżytkownicyToolStripMenuItem_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UżytkownicyToolStripMenuItem.VisibleChanged
        ' Merged into the main window's menu, the item stands in that strip, which lays itself out again.
        UżytkownicyToolStripMenuItem.GetCurrentParent()?.PerformLayout()
    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which reports the exit status to subscribers.
    ''' </summary>
    Private Sub ZamknijToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZamknijToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The match icon needs a login, a non-empty password and equal password boxes. The same
    ''' conditions enable saving.
    ''' </summary>
    Private Sub TxtSendID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSendPass2.TextChanged, TxtSendPass1.TextChanged, TxtSendID.TextChanged
        If TxtSendPass1.Text = TxtSendPass2.Text And TxtSendID.Text.Length > 0 And TxtSendPass1.Text.Length > 0 Then
            PictureBox2.Visible = True
        Else
            PictureBox2.Visible = False
        End If

        If TxtSendID.Text.Length > 0 And TxtSendPass1.Text.Length > 0 And TxtSendPass2.Text.Length > 0 And TxtSendPass1.Text = TxtSendPass2.Text Then
            BtSaveSend.Enabled = True
        Else
            BtSaveSend.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from login to password to confirmation, then to the save button if it is
    ''' enabled.
    ''' </summary>
    Private Sub TxtSendID_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSendID.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtSendPass1.Focus()
            TxtSendPass1.SelectAll()
        End If
    End Sub

    Private Sub TxtSendPass1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSendPass1.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtSendPass2.Focus()
            TxtSendPass2.SelectAll()
        End If
    End Sub

    Private Sub TxtSendPass2_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSendPass2.KeyUp
        If e.KeyCode = Keys.Enter And BtSaveSend.Enabled Then
            BtSaveSend.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The timestamp is taken once, so the file and the label show the same time.
    ''' </summary>
    Private Sub BtSaveSend_Click(sender As System.Object, e As System.EventArgs) Handles BtSaveSend.Click
        saveToFile_sender(Now)
    End Sub

    ''' <summary>
    ''' Writes web_conf.xml with root sender holding date, username, login and hash, the same tags
    ''' Load reads back. The hash element stores TxtSendPass1's text as entered.
    ''' </summary>
    Public Sub saveToFile_sender(dat As Date)

        Dim xmlDoc As New XmlDocument
        Dim xmlDecl As XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "windows-1250", Nothing)
        xmlDoc.AppendChild(xmlDecl)

        Dim xmlRoot As XmlElement = xmlDoc.CreateElement("sender")
        xmlDoc.AppendChild(xmlRoot)

        Dim xmlDate As XmlNode
        xmlDate = xmlDoc.CreateElement("date")
        xmlDate.InnerText = dat


        Dim xmlUsername As XmlNode
        xmlUsername = xmlDoc.CreateElement("username")
        xmlUsername.InnerText = TSUserName.Text

        Dim xmlLogin As XmlNode
        xmlLogin = xmlDoc.CreateElement("login")
        xmlLogin.InnerText = TxtSendID.Text

        Dim xmlHash As XmlNode
        xmlHash = xmlDoc.CreateElement("hash")
        xmlHash.InnerText = TxtSendPass1.Text

        xmlRoot.AppendChild(xmlDate)
        xmlRoot.AppendChild(xmlUsername)

        xmlRoot.AppendChild(xmlLogin)
        xmlRoot.AppendChild(xmlHash)
        ' Save is not inside a Try, so a write error passes to the click handler and the label
        ' below is not updated.
        xmlDoc.Save(Application.StartupPath + "\web_conf.xml")

        ' Updated only after the file has been written, so it shows the time of the last
        ' successful save.
        LblDataZmiany.Text = dat
    End Sub
End Class
