Imports System.Data
Imports System.Data.SqlClient
Public Class frmLogowanie

    ''' <summary>
    ''' ParamReader is raised with True only after a login that ends without error, and with False
    ''' from anuluj_Click, so a subscriber learns how the dialog ended just before it closes.
    ''' </summary>
    Public Delegate Sub ReaderHandler(ByVal sender As Object, ByVal e As ReaderEventHandler)
    Public Event ParamReader As ReaderHandler
    Public Property zalogowany As Boolean
        Get
            Return _zalogowany
        End Get
        Set(value As Boolean)
            _zalogowany = value
        End Set
    End Property
    Public Property GroupID() As Integer
        Get
            Return _groupID
        End Get
        Set(ByVal Value As Integer)
            _groupID = Value
        End Set
    End Property
    Public Property GroupName() As String
        Get
            Return _groupName
        End Get
        Set(ByVal Value As String)
            _groupName = Value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return _userName
        End Get
        Set(ByVal Value As String)
            _userName = Value
        End Set
    End Property
    Public Property UserDescription() As String
        Get
            Return _userDescription
        End Get
        Set(ByVal Value As String)
            _userDescription = Value
        End Set
    End Property
    ''' <summary>
    ''' Needs to be set before ok is clicked; it opens the login query connection and is passed on
    ''' to the password-change form.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal Value As String)
            _connectionString = Value
        End Set
    End Property
    ''' <summary>
    ''' Set when no user matches or the database call throws; while it is True, ok_Click neither
    ''' raises ParamReader nor closes the form.
    ''' </summary>
    Private _error As Boolean = False
    Dim _connectionString As String = ""
    Dim _userName As String = ""
    Dim _userDescription As String = ""
    Dim _groupID As Integer = 0
    Dim _groupName As String = ""
    Dim _zalogowany As Boolean
    ''' <summary>
    ''' The fields below are filled from the matched row; _wygasa set to 1 turns on the 30-day
    ''' password-age check.
    ''' </summary>
    Dim _id_user As Integer
    Dim _ostatnia_data_zmiany_text As String
    Dim _ostatnia_data_zmiany_data As Date
    Dim _wygasa As Integer

    Private Sub tekst_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles id.GotFocus, pass.GotFocus
        ' zaznaczenie tekstu po wejściu do kontrolki 
        Dim tekst As TextBox
        ' The cast to TextBox holds because this handler is wired only to the id and pass boxes.
        tekst = sender
        tekst.SelectAll()
    End Sub

    Private Sub id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles id.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            pass.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to ok only when both boxes have text, because otherwise ok is disabled; in that
    ''' case focus goes to anuluj.
    ''' </summary>
    Private Sub pass_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pass.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If ok.Enabled Then
                ok.Focus()
            Else
                anuluj.Focus()
            End If
        End If
    End Sub

    Private Sub tekst_TextChanged(sender As Object, e As EventArgs) Handles id.TextChanged, pass.TextChanged
        ' ok is enabled only when both boxes are non-empty. For example, id "abc" with an empty
        ' pass leaves ok disabled.
        If id.Text.Length = 0 Or pass.Text.Length = 0 Then
            ok.Enabled = False
        Else
            ok.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each showing resets both boxes and unticks pam_uzytk, so the remembered identifier is kept
    ''' only if the user ticks the box again before pressing ok. The Try ignores any failure reading
    ''' the USER_ID setting and leaves the identifier box empty.
    ''' </summary>
    Private Sub frmLogowanie_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        id.Text = ""
        pass.Text = ""
        ok.Enabled = False
        pam_uzytk.Checked = False

        Try
            id.Text = My.Settings("USER_ID").ToString
            id.SelectAll()
        Catch ex As Exception

        End Try

        id.Focus()
        _zalogowany = False

    End Sub

    Private Sub ok_Click(sender As Object, e As EventArgs) Handles ok.Click
        Dim conn As New SqlConnection(_connectionString)
        Dim cmd As New SqlCommand

        With cmd
            .CommandType = CommandType.Text
            ' Identifier and password are both matched inside the query, and they are sent as
            ' parameters rather than joined into the SQL text.
            .CommandText = "SELECT id, identyfikator, haslo, grupa, nazwa, data_zmiany, wygasa FROM uzytkownicy WHERE identyfikator=@item1 and haslo=@item2"
            .Parameters.Clear()
            .Parameters.Add("@item1", SqlDbType.VarChar)
            .Parameters("@item1").Value = id.Text
            .Parameters.Add("@item2", SqlDbType.VarChar)
            .Parameters("@item2").Value = pass.Text
            .Connection = conn
        End With
        _error = False
        Try
            conn.Open()

            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            ' Read is called once, so only the first matching row is used; HasRows decides between
            ' the success and failure branches.
            dr.Read()
            If dr.HasRows Then
                _id_user = dr("id")
                _zalogowany = True
                _userName = dr("identyfikator").ToString
                _userDescription = dr("nazwa").ToString
                _groupID = dr("grupa").ToString
                _ostatnia_data_zmiany_text = dr("data_zmiany").ToString
                ' A NULL wygasa becomes 0, which skips the expiry check.
                _wygasa = If(IsDBNull(dr("wygasa")), 0, CInt(dr("wygasa").ToString))

                ' Only 0 and 1 have names; any other group leaves _groupName unchanged.
                Select Case _groupID
                    Case 0
                        _groupName = "Operator"
                    Case 1
                        _groupName = "Administrator"
                End Select

                ' Reader and connection are closed before any message box or password dialog, so
                ' the connection is not held open while the user responds.
                dr.Close()
                conn.Close()

                If _wygasa = 1 Then
                    'sprawdzenie czasu
                    If _ostatnia_data_zmiany_text.Length > 0 Then
                        ' If the stored text is empty, the date field keeps whatever value it held
                        ' before.
                        _ostatnia_data_zmiany_data = CDate(_ostatnia_data_zmiany_text)
                    End If
                    Dim za30dni As Date = _ostatnia_data_zmiany_data.AddDays(30)

                    ' Example: a change on 1 March gives a deadline of 31 March; on 28 March
                    ' roznica.Days is 3 and "Zostało 3 dni" is shown. The warning appears only on
                    ' the four days before the deadline.
                    If Now.Date > za30dni.AddDays(-5) And Now.Date < za30dni Then 'od 5 do 0 dni do zmiany hasła
                        Dim roznica As TimeSpan = za30dni - Now.Date
                        Dim msg As String = ""
                        Select Case roznica.Days
                            Case 0
                                msg = "Zostało " & roznica.Days & " dni do zmiany hasła"
                            Case 1
                                msg = "Został " & roznica.Days & " dzień do zmiany hasła"
                            Case Else
                                msg = "Zostało " & roznica.Days & " dni do zmiany hasła"
                        End Select

                        MessageBox.Show(msg, "Zmiana hała", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    ' Once the deadline has passed, the password-change dialog opens modally. The
                    ' login still completes afterward because _error stays False.
                    If za30dni < Now.Date Then
                        'hasło wygasło
                        zmiana_hasla()
                    End If
                End If

            Else
                dr.Close()
                conn.Close()
                _error = True
                _zalogowany = False
                MessageBox.Show("Nieprawidłowy identyfikator lub hasło.", "Błąd logowania", MessageBoxButtons.OK, MessageBoxIcon.Error)
                id.Focus()
            End If

        Catch ex As Exception
            _error = True
            MessageBox.Show("Błąd podczas dostępu do bazy danych." & vbCrLf & vbCrLf & ex.Message, "Błąd logowania", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

        'sprawdzenie zaznaczenia zapamiętania użytkownika
        If pam_uzytk.Checked Then
            My.Settings.USER_ID = id.Text
            My.Settings.Save()
        Else
            My.Settings.USER_ID = ""
            My.Settings.Save()
        End If

        If Not _error Then
            Dim Tmp As New ReaderEventHandler(True)
            RaiseEvent ParamReader(Me, Tmp)
            Me.Close()
        End If

    End Sub

    Private Sub anuluj_Click(sender As Object, e As EventArgs) Handles anuluj.Click
        ' False tells ParamReader subscribers that the user cancelled.
        Dim Tmp As New ReaderEventHandler(False)
        RaiseEvent ParamReader(Me, Tmp)
        Me.Close()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks, so ok_Click resumes only after frmZmianaHasla closes.
    ''' </summary>
    Public Sub zmiana_hasla()
        Dim zHsl As New frmZmianaHasla
        zHsl.ID = _id_user
        zHsl.ConnectionString = _connectionString
        zHsl.ShowDialog()
    End Sub

End Class
