' Shows the rows of the sady table in a grid and lets the user pick one, handing the choice out
' through the exitFormStatus event. Load fills the grid through ReadCourt, and a double-click runs
' wybierz. Closing the form always raises the event with a False status, so a pick is followed by
' that closing event.
Imports System.Data.SqlClient

Public Class frmSady
    Public Delegate Sub konf_exitHandler(ByVal sender As Object, ByVal e As exitHandler)
    Public Event exitFormStatus As konf_exitHandler
    Private _connectionString As String = ""
    ''' <summary>
    ''' Set this before the form is first shown, because Load calls ReadCourt, which opens its
    ''' connection with this value.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
        End Set
    End Property
    Private Sub frmSady_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent exitFormStatus(Me, New exitHandler(False))
    End Sub
    Public Sub ReadCourt()
        ' Pending window messages are handled before the blocking query starts.
        Application.DoEvents()
        Dim sqlconnection1 As New SqlConnection(_connectionString)
        Dim sqlcommand = New SqlCommand

        ' Clearing first makes a repeated call replace the rows instead of appending to them.
        Me.DataGridView1.Rows.Clear()

        sqlcommand.CommandType = CommandType.Text
        ' Rows are added in the order they are read, so the grid is shown sorted by nr_woj.
        sqlcommand.CommandText = "SELECT nr_woj, nazwa, symbol, nr_wydz, ozn_wydz FROM sady " &
                                 "ORDER BY nr_woj"
        sqlcommand.Connection = sqlconnection1

        Try
            sqlconnection1.Open()
            Dim sqlreader = sqlcommand.ExecuteReader

            If sqlreader.HasRows = True Then

                Dim woj, nazwa, symbol, nr_wydz, ozn_wydz As String

                woj = "" : nazwa = "" : symbol = "" : nr_wydz = ""

                While sqlreader.Read

                    ' ToString turns a database NULL into an empty string, so a missing column
                    ' value shows as a blank cell.
                    woj = sqlreader("nr_woj").ToString
                    nazwa = sqlreader("nazwa").ToString
                    symbol = sqlreader("symbol").ToString
                    nr_wydz = sqlreader("nr_wydz").ToString
                    ozn_wydz = sqlreader("ozn_wydz").ToString

                    ' Values fill the grid columns by position, so the column order must follow
                    ' the SELECT list.
                    Me.DataGridView1.Rows.Add(woj, nazwa, symbol, nr_wydz, ozn_wydz)
                End While

                DataGridView1.SelectedRows(0).Selected = True
            End If

            sqlreader.Close()
            sqlconnection1.Close()

        Catch ex As Exception
            ' A failure while opening, reading or filling is shown in a message box, and any rows
            ' added before it stay in the grid.
            MsgBox(ex.Message)
            If sqlconnection1.State = ConnectionState.Open Then
                sqlconnection1.Close()
            End If
        End Try

    End Sub

    Private Sub frmSady_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ReadCourt()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        wybierz()
    End Sub

    Public Sub wybierz()
        Dim ozn_wydz As String = ""
        Dim nr_wydz As String = ""
        Dim symbol As String = ""

        symbol = Me.DataGridView1.SelectedRows(0).Cells("k_symbol").Value
        nr_wydz = Me.DataGridView1.SelectedRows(0).Cells("k_nr_wydz").Value
        ozn_wydz = Me.DataGridView1.SelectedRows(0).Cells("k_ozn_wydz").Value
        ' Subscribers get True with the three values here, then Close fires FormClosed, which
        ' raises the event again with False.
        RaiseEvent exitFormStatus(Me, New exitHandler(True, symbol, nr_wydz, ozn_wydz))
        Me.Close()
    End Sub
End Class
