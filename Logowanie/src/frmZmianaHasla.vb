Imports System.Data.SqlClient

Public Class frmZmianaHasla

    Dim _connectionString As String = ""
    Dim _ID As Integer

    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
        End Set
    End Property


    ' ID aktualnie zalogowanego użytkownika
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property


    ' czyszczenie okna po wyświetleniu ======================================
    Private Sub frmZmianaHasla_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' wczyszczenie okna
        haslo1.Text = ""
        haslo2.Text = ""
        ' przycisk 'zapisz' wylaczony
        zapisz.Enabled = False
        ' ustawiam focus na polu nowe hasło
        haslo1.Focus()
    End Sub

    ' obsluga zdarzenia - zmiana zawartosci pol tekstowych ==================
    Private Sub haslo_TextChanged(sender As Object, e As EventArgs) Handles haslo1.TextChanged, haslo2.TextChanged
        ' sprawdzam, czy hasła nie są puste oraz czy nie są różne
        If haslo1.Text.Length = 0 Or haslo1.Text <> haslo2.Text Then
            zapisz.Enabled = False
        Else
            zapisz.Enabled = True
        End If
    End Sub

    ' obsluga zdarzenia - naciśnięcie klawisza Enter ========================
    Private Sub haslo1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles haslo1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' naciśnięcie klawisza powoduje przejście do pola 'Powtórz hasło'
            haslo2.Focus()
        End If
    End Sub
    Private Sub haslo2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles haslo2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If zapisz.Enabled Then
                ' hasło jest prawidłowe
                ' naciśnięcie klawisza powoduje przejście do przycisku 'zapisz'
                zapisz.Focus()
            Else
                ' hasło nie jest prawidłowe
                ' naciśnięcie klawisza powoduje przejście do przycisku 'anuluj'
                anuluj2.Focus()
            End If
        End If
    End Sub

    ' przycisk 'Zapisz' =====================================================
    Private Sub zapisz_Click(sender As Object, e As EventArgs) Handles zapisz.Click
        ' zmiana hasła
        Dim conString As SqlConnection = New SqlConnection(_connectionString)
        Dim conCommand As SqlCommand = New SqlCommand
        conCommand.CommandType = CommandType.Text
        ' składnia zapytania do bazy danych
        conCommand.CommandText = _
            "UPDATE uzytkownicy SET haslo=@item1, data_zmiany=GETDATE() WHERE id=@item2"
        conCommand.Parameters.Clear()
        conCommand.Parameters.Add("@item1", SqlDbType.VarChar)
        conCommand.Parameters("@item1").Value = haslo1.Text
        conCommand.Parameters.Add("@item2", SqlDbType.VarChar)
        conCommand.Parameters("@item2").Value = _ID
        conCommand.Connection = conString
        Try
            ' otwarcie połączenia z bazą
            conString.Open()
            ' wykonanie zapytania
            conCommand.ExecuteNonQuery()
            ' zamknięcie połączenia
            conString.Close()
            ' hasło zostało zmienione - info dla użytkownika
            Windows.Forms.MessageBox.Show( _
                "Hasło zostało zmienione.", _
                "Informacja o zmianie hasła", _
                Windows.Forms.MessageBoxButtons.OK, _
                Windows.Forms.MessageBoxIcon.Information)
            ' zamknięcie okna zmiany hasła
            Me.Close()
        Catch ex As Exception
            Windows.Forms.MessageBox.Show( _
                "Błąd podczas dostępu do bazy danych." & vbNewLine & vbNewLine & ex.Message, _
                "Błąd podczas zmiany hasła", _
                Windows.Forms.MessageBoxButtons.OK, _
                Windows.Forms.MessageBoxIcon.Error)
            ' sprawdzenie stanu połączenia 
            ' zamknięcie połączenia, jeżeli nadal otwarte
            If conString.State = ConnectionState.Open Then conString.Close()
        End Try
    End Sub

    ' przycisk 'Anuluj' =====================================================
    Private Sub anuluj2_Click(sender As Object, e As EventArgs) Handles anuluj2.Click
        ' zamknięcie okna zmiany hasła
        Me.Close()
    End Sub

End Class
