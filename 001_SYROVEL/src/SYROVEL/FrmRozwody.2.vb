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
                If Not (Long.TryParse(PESEL, lnum)) Then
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
        Dim PESEL_dataU As String = PESEL
        Dim dataU_rok As String = dataUr.Year.ToString
        Dim dataU_miesiac As String = dataUr.Month.ToString.PadLeft(2, "0"c)
        Dim dataU_dzien As String = dataUr.Day.ToString.PadLeft(2, "0"c)
        Dim l_PESEL_datau As Integer
        Dim miesiacInt As Integer
        Dim niezg_datU As Boolean

        ' If the month digits are not numeric, the value stays 0. That never equals month+20 or
        ' month+80, so those centuries report a mismatch.
        Integer.TryParse(PESEL_dataU.Substring(2, 2), l_PESEL_datau)
        Integer.TryParse(dataU_miesiac, miesiacInt)
        ' The month field carries the century: 1800s add 80, 1900s leave it as is, 2000s add 20.
        ' For a birth date of 2005-03-14 the number must start 05, 23, 14. For other centuries
        ' only the year and day digits are compared.
        If PESEL_dataU.Substring(0, 2) <> dataU_rok.Substring(2, 2) OrElse (PESEL_dataU.Substring(2, 2) <> dataU_miesiac AndAlso dataU_rok.Substring(0, 2) = "19") OrElse (l_PESEL_datau <> miesiacInt + 20 AndAlso dataU_rok.Substring(0, 2) = "20") OrElse (l_PESEL_datau <> miesiacInt + 80 AndAlso dataU_rok.Substring(0, 2) = "18") OrElse PESEL_dataU.Substring(4, 2) <> dataU_dzien Then
            niezg_datU = True
        End If
        If niezg_datU Then
            valOK = False
            komunikat = "Błędny numer PESEL " & kogo & " " & PESEL & " (niezgodny z datą urodzenia)"
        End If
        Dim niezg_pleci As Boolean
        ' The tenth digit must be odd when plec is "1" and even when plec is "2". Any other plec
        ' value skips this test.
        If (plec = "1" AndAlso Not "13579".Contains(PESEL_dataU.Substring(9, 1))) OrElse (plec = "2" AndAlso Not "02468".Contains(PESEL_dataU.Substring(9, 1))) Then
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
    ''' Returns True when at least one row matches all five key fields. If the query throws, the
    ''' error is shown and False comes back, the same as "not stored".
    ''' </summary>
    Public Function check_document(ByVal connetionString As String, ByVal siedzs As String, ByVal nr_wydz As String, ByVal ozn_wydz As String, ByVal nr_spr As String, ByVal rok_spr As String)
        Dim sql As String = "select * from rozwody where siedzs=@siedzs and nr_wydz=@nr_wydz and ozn_wydz=@ozn_wydz and nr_spr=@nr_spr and rok_spr=@rok_spr"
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
    ''' items.
    ''' </summary>
    Public Sub laduj_do_combo_terc(ByVal connetionString As String, ByVal sql As String, ByVal combo As ComboBox)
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

    Private Sub FrmRozwody_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Raised on every close, whatever caused it.
        Dim exitHandler As New exitHandler(False, 1)
        RaiseEvent exitFormStatus(Me, exitHandler)
    End Sub

End Class
End Namespace
