Imports System.Data.SqlClient
Namespace SYROVEL
Partial Public Class FrmRozwody
    Inherits System.Windows.Forms.Form

    'KOMUNIKAT O ZAKONCZENIU PRACY FORMULARZA
    'WŁAŚCIWOŚCI
    Public Property PropSiedzs() As String
        Get
            Return _siedzs
        End Get
        Set(value As String)
            _siedzs = value
        End Set
    End Property
    Public Property PropNr_wydz() As String
        Get
            Return _nr_wydz
        End Get
        Set(value As String)
            _nr_wydz = value

        End Set
    End Property
    Public Property PropOzn_wydz() As String
        Get
            Return _ozn_wydz
        End Get
        Set(value As String)
            _ozn_wydz = value
        End Set
    End Property
    Public Property PropNr_spr() As String
        Get
            Return _nr_spr
        End Get
        Set(value As String)
            _nr_spr = value
        End Set
    End Property
    Public Property PropRok_spr() As String
        Get
            Return _rok_spr
        End Get
        Set(value As String)
            _rok_spr = value
        End Set
    End Property
    Public Property NewRecord() As Boolean
        Get
            Return _new_record
        End Get
        Set(value As Boolean)
            _new_record = value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(value As String)
            _connectionString = value
        End Set
    End Property
End Class

''' <summary>
''' Used by both cards, FrmRozwody and FrmSeparacje.
''' </summary>
Public Module KartyWspolne
    ''' <summary>
    ''' Reports only the first failed rule in a message box. kogo is used only in the message text.
    ''' </summary>
    Public Function ValPESEL(ByVal PESEL As String, ByVal kogo As String) As Boolean
        Dim m As Int32
        Dim komunikat As String = ""
        Dim valOK As Boolean = True
        Dim lnum As Long
        If PESEL.Trim.Length <> 11 Then
            valOK = False
            komunikat = "Błąd w numerze PESEL " & kogo & ". Numer PESEL " & PESEL & " nie jest ciągiem 11 cyfr"
        Else
            ' Eleven letters n in any case count as "no number" and are accepted without the digit
            ' or checksum tests.
            If PESEL.ToLower <> "nnnnnnnnnnn" Then
                If Not (Long.TryParse(PESEL, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, lnum)) Then
                    valOK = False
                    komunikat = "Błąd w numerze PESEL " & kogo & ". Numer PESEL " & PESEL & " nie jest ciągiem 11 cyfr"
                Else
                    ' Weights 1,3,7,9 repeat over the first ten digits. For a weighted sum of 123,
                    ' 123 Mod 10 = 3, 10 - 3 = 7, and the check digit must be 7. The outer Mod 10
                    ' turns a remainder of 0 into 0 rather than 10.
                    m = (10 - (CInt(PESEL.Substring(0, 1)) * 1 + CInt(PESEL.Substring(1, 1)) * 3 + CInt(PESEL.Substring(2, 1)) * 7 + CInt(PESEL.Substring(3, 1)) * 9 + CInt(PESEL.Substring(4, 1)) * 1 + CInt(PESEL.Substring(5, 1)) * 3 + CInt(PESEL.Substring(6, 1)) * 7 + CInt(PESEL.Substring(7, 1)) * 9 + CInt(PESEL.Substring(8, 1)) * 1 + CInt(PESEL.Substring(9, 1)) * 3) Mod 10) Mod 10
                    If PESEL.Substring(10, 1) <> m.ToString Then
                        valOK = False
                        komunikat = "Błędny numer PESEL " & kogo & " " & PESEL & " (nieprawidłowa cyfra kontrolna)"
                    End If
                End If
            End If
        End If
        If Not valOK Then
            MessageBox.Show(komunikat, "Błąd w numerze PESEL " & kogo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return valOK
    End Function

    ''' <summary>
    ''' Expects at least ten characters, as ValPESEL enforces; shorter input makes Substring throw.
    ''' Shows a message box and returns False on any mismatch.
    ''' </summary>
    Public Function L_PESEL_dataU_plec(ByVal PESEL As String, ByVal dataUr As Date, ByVal plec As String, ByVal kogo As String) As Boolean
        Dim valOK As Boolean = True
        Dim komunikat As String = ""
        Dim dataU_rok As String = dataUr.Year.ToString
        Dim dataU_miesiac As String = dataUr.Month.ToString.PadLeft(2, "0"c)
        Dim dataU_dzien As String = dataUr.Day.ToString.PadLeft(2, "0"c)
        Dim l_PESEL_datau As Integer
        Dim miesiacInt As Integer
        Dim niezg_datU As Boolean

        ' If the month digits are not numeric, the value stays 0. That never equals month+20 or
        ' month+80, so those centuries report a mismatch.
        Integer.TryParse(PESEL.Substring(2, 2), l_PESEL_datau)
        Integer.TryParse(dataU_miesiac, miesiacInt)
        ' The month field carries the century: 1800s add 80, 1900s leave it as is, 2000s add 20.
        ' For a birth date of 2005-03-14 the number must start 05, 23, 14. For other centuries
        ' only the year and day digits are compared.
        If PESEL.Substring(0, 2) <> dataU_rok.Substring(2, 2) OrElse (PESEL.Substring(2, 2) <> dataU_miesiac AndAlso dataU_rok.Substring(0, 2) = "19") OrElse (l_PESEL_datau <> miesiacInt + 20 AndAlso dataU_rok.Substring(0, 2) = "20") OrElse (l_PESEL_datau <> miesiacInt + 80 AndAlso dataU_rok.Substring(0, 2) = "18") OrElse PESEL.Substring(4, 2) <> dataU_dzien Then
            niezg_datU = True
        End If
        If niezg_datU Then
            valOK = False
            komunikat = "Błędny numer PESEL " & kogo & " " & PESEL & " (niezgodny z datą urodzenia)"
        End If
        Dim niezg_pleci As Boolean
        ' The tenth digit must be odd when plec is "1" and even when plec is "2". Any other plec
        ' value skips this test.
        If (plec = "1" AndAlso Not "13579".Contains(PESEL.Substring(9, 1))) OrElse (plec = "2" AndAlso Not "02468".Contains(PESEL.Substring(9, 1))) Then
            niezg_pleci = True
        End If
        ' When both the date and the sex disagree, this message replaces the date message, so only
        ' one is shown.
        If niezg_pleci Then
            valOK = False

            komunikat = "Błędny numer PESEL " & kogo & " " & PESEL & " (niezgodny z płcią)"

        End If
        If Not valOK Then
            MessageBox.Show(komunikat, "Błąd w numerze PESEL " & kogo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return valOK

    End Function
    ''' <summary>
    ''' Returns True when at least one row of tabela (rozwody, separacje) matches all five key
    ''' fields. If the query throws, the error is shown and False comes back, the same as "not stored".
    ''' </summary>
    Public Function check_document(ByVal connetionString As String, ByVal siedzs As String, ByVal nr_wydz As String, ByVal ozn_wydz As String, ByVal nr_spr As String, ByVal rok_spr As String, Optional ByVal tabela As String = "rozwody")
        Dim sql As String = "select * from " & tabela & " where siedzs=@siedzs and nr_wydz=@nr_wydz and ozn_wydz=@ozn_wydz and nr_spr=@nr_spr and rok_spr=@rok_spr"
        Dim result As Boolean = False
        Dim scomm As SqlCommand
        Dim reader As SqlDataReader
        Dim conn As New SqlConnection(connetionString)
        Try
            conn.Open()
            scomm = New SqlCommand(sql, conn)
            ' A key passed as Nothing is sent as an empty string, so the query compares against
            ' empty rather than NULL.
            scomm.Parameters.AddWithValue("@siedzs", If(siedzs, ""))
            scomm.Parameters.AddWithValue("@nr_wydz", If(nr_wydz, ""))
            scomm.Parameters.AddWithValue("@ozn_wydz", If(ozn_wydz, ""))
            scomm.Parameters.AddWithValue("@nr_spr", If(nr_spr, ""))
            scomm.Parameters.AddWithValue("@rok_spr", If(rok_spr, ""))
            reader = scomm.ExecuteReader()
            If reader.HasRows = True Then
                result = True
            End If
            reader.Close()
            scomm.Dispose()
            conn.Close()
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
        Return result
    End Function
    ''' <summary>
    ''' The query's first column becomes the value and the second the displayed text. A duplicate
    ''' key, including a second empty key when newrow adds one, throws; the error is shown and the
    ''' combo stays unbound.
    ''' </summary>
    Public Sub laduj_do_combo(ByVal connetionString As String, ByVal sql As String, ByVal combo As ComboBox, ByVal newrow As Boolean)
        ' Cleared first so an empty result or a failure leaves no stale list behind.
        combo.DataSource = Nothing

        Dim comm As SqlCommand
        Dim conn As New SqlConnection(connetionString)
        Dim reader As SqlDataReader

        Try
            conn.Open()
            comm = New SqlCommand(sql, conn)
            reader = comm.ExecuteReader
            If reader.HasRows = True Then
                Dim dict As New Dictionary(Of String, String)
                If newrow = True Then
                    dict.Add("", "")
                End If
                While reader.Read
                    dict.Add(CStr(reader(0)), CStr(reader(1)))
                End While
                ' Members are set before DataSource so the binding picks up the Key and Value of
                ' each pair.
                combo.DisplayMember = "Value"
                combo.ValueMember = "Key"
                combo.DataSource = New BindingSource(dict, Nothing)
            End If

            reader.Close()
            comm.Dispose()
            conn.Close()
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the overload above, with the blank first entry always added.
    ''' </summary>
    Public Sub laduj_do_combo(ByVal connetionString As String, ByVal sql As String, ByVal combo As ComboBox)
        combo.DataSource = Nothing

        Dim comm As SqlCommand
        Dim conn As New SqlConnection(connetionString)
        Dim reader As SqlDataReader
        Try
            conn.Open()
            comm = New SqlCommand(sql, conn)
            reader = comm.ExecuteReader
            If reader.HasRows = True Then
                Dim dict As New Dictionary(Of String, String)
                dict.Add("", "")
                While reader.Read
                    dict.Add(CStr(reader(0)), CStr(reader(1)))
                End While
                combo.DisplayMember = "Value"
                combo.ValueMember = "Key"
                combo.DataSource = New BindingSource(dict, Nothing)
            End If
            reader.Close()
            comm.Dispose()
            conn.Close()
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same as laduj_do_combo with a blank entry, plus typed-text suggestions drawn from the loaded
    ''' items. parametry carry the values the query takes.
    ''' </summary>
    Public Sub laduj_do_combo_terc(ByVal connetionString As String, ByVal sql As String, ByVal combo As ComboBox, ByVal ParamArray parametry() As SqlParameter)
        combo.DataSource = Nothing

        Dim comm As SqlCommand
        Dim conn As New SqlConnection(connetionString)
        Dim reader As SqlDataReader
        Try
            conn.Open()
            comm = New SqlCommand(sql, conn)
            comm.Parameters.AddRange(parametry)
            reader = comm.ExecuteReader
            If reader.HasRows = True Then
                Dim dict As New Dictionary(Of String, String)
                dict.Add("", "")
                While reader.Read
                    dict.Add(CStr(reader(0)), CStr(reader(1)))
                End While
                combo.DisplayMember = "Value"
                combo.ValueMember = "Key"
                combo.DataSource = New BindingSource(dict, Nothing)
                combo.AutoCompleteMode = AutoCompleteMode.Suggest
                combo.AutoCompleteSource = AutoCompleteSource.ListItems
            End If
            reader.Close()
            comm.Dispose()
            conn.Close()
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Lists of a Polish address (woj -> pow -> gmi -> miejsc) and of the registry office (woj_usc ->
    ''' miejsc_usc). Each list below the voivodeships takes the code chosen one level up as @kod:
    ''' a district is woj + pow (4 characters), a commune woj + pow + gmi + rodz (7), a locality its
    ''' SIMC symbol.
    ''' </summary>
    Public Const SQL_WOJ As String = "select woj, nazwa from terc where pow is null order by woj"
    Public Const SQL_POW As String = "select woj + pow, nazwa from terc where woj=@kod and pow is not null and gmi is null order by nazwa"
    Public Const SQL_GMI As String = "select woj + pow + gmi + rodz, nazwa from terc where woj + pow=@kod and gmi is not null order by nazwa"
    Public Const SQL_MIEJSC As String = "select sym, nazwa from simc where woj + pow + gmi + rodz_gmi=@kod order by nazwa"
    Public Const SQL_USC As String = "select kodusc, nazwa from usc_gs_usc where nr_woj=@kod order by nazwa"

    ''' <summary>
    ''' Reloads podrzedna with the entries under the code chosen in nadrzedna; with none chosen it is
    ''' left empty. The levels further down (nizsze) are emptied first, as an emptied list raises no
    ''' SelectedIndexChanged under Mono.
    ''' </summary>
    Public Sub laduj_podrzedna(ByVal connetionString As String, ByVal sql As String, ByVal nadrzedna As ComboBox, ByVal podrzedna As ComboBox, ByVal ParamArray nizsze() As ComboBox)
        For Each combo As ComboBox In nizsze
            combo.DataSource = Nothing
        Next
        laduj_do_combo_terc(connetionString, sql, podrzedna, New SqlParameter("@kod", If(nadrzedna.SelectedValue, "")))
    End Sub

    ''' <summary>
    ''' A Polish address (country 616) is chosen through the voivodeship, district, commune and
    ''' locality lists; for any other country they are emptied and locked.
    ''' </summary>
    Public Sub adres_wg_kraju(ByVal connetionString As String, ByVal kraj As ComboBox, ByVal woj As ComboBox, ByVal pow As ComboBox, ByVal gmi As ComboBox, ByVal miejsc As ComboBox)
        Dim polski As Boolean = CStr(kraj.SelectedValue) = "616"
        For Each combo As ComboBox In {woj, pow, gmi, miejsc}
            combo.DataSource = Nothing
            combo.Enabled = polski
        Next
        If polski Then laduj_do_combo_terc(connetionString, SQL_WOJ, woj)
    End Sub

    ''' <summary>
    ''' Fills zrodlo with the sources of income allowed for the status chosen in status, as
    ''' FrmRozwody.status_m_SelectedIndexChanged does for zrodlo_m.
    ''' </summary>
    Public Sub zrodlo_wg_statusu(ByVal connetionString As String, ByVal status As ComboBox, ByVal zrodlo As ComboBox)
        Select Case status.SelectedValue
            Case "A"
                laduj_do_combo(connetionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('1','2','3','4','N')", zrodlo)
                zrodlo.Enabled = True
            Case "B"
                laduj_do_combo(connetionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('0')", zrodlo)
                zrodlo.Enabled = False
                zrodlo.SelectedValue = "0"
            Case "C"
                laduj_do_combo(connetionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('5','6','7','N')", zrodlo)
                zrodlo.Enabled = True
            Case "D"
                laduj_do_combo(connetionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('1','2','3','4','5','6','7','A','B','C','X')", zrodlo)
                zrodlo.Enabled = True
            Case "N"
                laduj_do_combo(connetionString, "select kod_nume, nazwa from usc_kody where grupa=903 and kod_nume in ('N')", zrodlo)
                zrodlo.Enabled = False
                zrodlo.SelectedValue = "N"
        End Select
    End Sub

    ''' <summary>
    ''' The act number is entered in one format at a time: panel_stary (voivodeship, office, year,
    ''' number) with rd_poprzedni, panel_nowy (the 25-character number) with rd_nowy.
    ''' </summary>
    Public Sub format_aktu(ByVal rd_nowy As RadioButton, ByVal rd_poprzedni As RadioButton, ByVal panel_nowy As Panel, ByVal panel_stary As Panel)
        panel_nowy.Enabled = rd_nowy.Checked
        panel_stary.Enabled = rd_poprzedni.Checked
    End Sub

    ''' <summary>
    ''' The first column of the query's first row, or "" when there is none or the query fails (the
    ''' error is shown), as FrmRozwody.skalar does.
    ''' </summary>
    Public Function skalar(ByVal connetionString As String, ByVal sql As String, ByVal ParamArray parametry() As SqlParameter) As Object
        Dim x As String = ""
        Dim cn As New SqlConnection(connetionString)
        Try
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddRange(parametry)
            x = cmd.ExecuteScalar
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try
        Return x
    End Function

    ''' <summary>
    ''' Stores a card in tabela (rozwody, separacje): an INSERT when nowy, else an UPDATE of the row
    ''' with the five keys given in pola. pola maps each column to its value; Nothing and "" are
    ''' stored as NULL. If the statement fails, the error is shown and False comes back.
    ''' </summary>
    Public Function zapisz_karte(ByVal connetionString As String, ByVal tabela As String, ByVal nowy As Boolean, ByVal pola As Dictionary(Of String, Object)) As Boolean
        Dim klucze() As String = {"siedzs", "nr_wydz", "ozn_wydz", "nr_spr", "rok_spr"}
        Dim sql As String
        If nowy Then
            sql = "insert into " & tabela & " (" & String.Join(", ", pola.Keys) & ") values (@" & String.Join(", @", pola.Keys) & ")"
        Else
            sql = "update " & tabela & " set " & String.Join(", ", pola.Keys.Except(klucze).Select(Function(k) k & "=@" & k)) &
                  " where " & String.Join(" and ", klucze.Select(Function(k) k & "=@" & k))
        End If
        Dim conn As New SqlConnection(connetionString)
        Try
            conn.Open()
            Dim comm As New SqlCommand(sql, conn)
            For Each pole In pola
                comm.Parameters.AddWithValue("@" & pole.Key, If(pole.Value Is Nothing OrElse pole.Value.ToString = "", DBNull.Value, pole.Value))
            Next
            comm.ExecuteNonQuery()
            comm.Dispose()
            conn.Close()
            Return True
        Catch exc As Exception
            MsgBox(exc.Message)
            Return False
        End Try
    End Function
End Module

Partial Public Class FrmRozwody
    Private Sub FrmRozwody_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Raised on every close, whatever caused it.
        RaiseEvent exitFormStatus(Me, New exitHandler(False, 1))
    End Sub

End Class
End Namespace
