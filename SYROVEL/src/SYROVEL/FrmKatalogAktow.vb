Imports System.Data.SqlClient
Namespace SYROVEL
''' <summary>
''' Obsługa aktów: the court's stored D-R1 and D-S1 cards; opens a new card or a stored one.
''' </summary>
Public Class FrmKatalogAktow
    ''' <summary>
    ''' This value is used by laduj_liste for its query and is passed unchanged to every card that
    ''' otworz opens, so it must be set before the form loads.
    ''' </summary>
    Private _connectionString As String = ""
    Public Property ConnectionString() As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
        End Set
    End Property
    ''' <summary>
    ''' This is untyped (Object), and it becomes the MdiParent of this form and of each card opened
    ''' from it.
    ''' </summary>
    Private _formMain
    Public Property FormMain()
        Get
            Return _formMain
        End Get
        Set(ByVal value)
            _formMain = value
        End Set
    End Property
    ''' <summary>
    ''' FormMain must be set before this is called, because it is assigned as MdiParent just before
    ''' Show places the form at x, y.
    ''' </summary>
    Public Sub run(ByVal x As Integer, ByVal y As Integer)
        Me.StartPosition = FormStartPosition.Manual
        Me.Left = x
        Me.Top = y
        Me.MdiParent = _formMain
        Me.Show()
    End Sub

    Private Sub FrmKatalogAktow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 0 lists the D-R1 cards, index 1 the D-S1 cards; the change loads the list.
        rodzaj.SelectedIndex = 0
    End Sub

    Private Sub rodzaj_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rodzaj.SelectedIndexChanged
        laduj_liste()
    End Sub

    ''' <summary>
    ''' The table name is the only part concatenated into the SQL, and it is one of two fixed
    ''' values. The court symbol and department number come from status labels 1 and 2 as
    ''' parameters, and rows come sorted by case year, then case number.
    ''' </summary>
    Public Sub laduj_liste()
        Dim tabela As String = "rozwody"
        If rodzaj.SelectedIndex = 1 Then tabela = "separacje"

        ' Clearing first means a failed query leaves an empty grid rather than the previous kind's
        ' rows.
        Me.DataGridView1.Rows.Clear()
        Dim conn As New SqlConnection(_connectionString)
        Dim comm As New SqlCommand("select siedzs, nr_wydz, ozn_wydz, nr_spr, rok_spr from " & tabela &
                                   " where siedzs=@siedzs and nr_wydz=@nr_wydz order by rok_spr, nr_spr", conn)
        comm.Parameters.AddWithValue("@siedzs", ToolStripStatusLabel1.Text)
        comm.Parameters.AddWithValue("@nr_wydz", ToolStripStatusLabel2.Text)
        Try
            conn.Open()
            Dim reader = comm.ExecuteReader
            While reader.Read
                Me.DataGridView1.Rows.Add(reader("siedzs").ToString, reader("nr_wydz").ToString, reader("ozn_wydz").ToString,
                                          reader("nr_spr").ToString, reader("rok_spr").ToString)
            End While
            reader.Close()
            conn.Close()
        Catch ex As Exception
            ' Any error, including a failed Open, is only shown, and the grid keeps the rows added
            ' before it.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub NowyAkt_Click(sender As Object, e As EventArgs) Handles NowyAkt.Click
        otworz(True)
    End Sub

    Private Sub OtworzAkt_Click(sender As Object, e As EventArgs) Handles OtworzAkt.Click
        ' A selected row is required because otworz reads SelectedRows(0) for the five keys.
        If DataGridView1.SelectedRows.Count > 0 Then otworz(False)
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.SelectedRows.Count > 0 Then otworz(False)
    End Sub

    ''' <summary>
    ''' Opens the card of the listed kind: a new one, or the selected row by its five keys.
    ''' </summary>
    Public Sub otworz(ByVal nowy As Boolean)
        ' Because karta is Object, the member assignments below are resolved at run time against
        ' whichever form was created.
        Dim karta As Object
        If rodzaj.SelectedIndex = 1 Then
            Dim ks As New FrmSeparacje
            ' When the card raises exitFormStatus, the list is reloaded, so a card saved there
            ' shows up here.
            AddHandler ks.exitFormStatus, AddressOf karta_exitFormStatus
            ' The card inherits this form's court symbol, department number and designation
            ' labels.
            etykiety(ks.ToolStripStatusLabel1, ks.ToolStripStatusLabel2, ks.ToolStripStatusLabel3)
            karta = ks
        Else
            Dim kr As New FrmRozwody
            AddHandler kr.exitFormStatus, AddressOf karta_exitFormStatus
            etykiety(kr.ToolStripStatusLabel1, kr.ToolStripStatusLabel2, kr.ToolStripStatusLabel3)
            karta = kr
        End If

        ' Both cards have the same public members.
        karta.ConnectionString = _connectionString
        karta.NewRecord = nowy
        If Not nowy Then
            ' Only the first selected row is used, and its five key cells identify the stored
            ' card.
            With DataGridView1.SelectedRows(0)
                karta.PropSiedzs = .Cells("k_siedzs").Value
                karta.PropNr_wydz = .Cells("k_nr_wydz").Value
                karta.PropOzn_wydz = .Cells("k_ozn_wydz").Value
                karta.PropNr_spr = .Cells("k_nr_spr").Value
                karta.PropRok_spr = .Cells("k_rok_spr").Value
            End With
        End If
        karta.MdiParent = _formMain
        karta.Show()
    End Sub

    Private Sub etykiety(ByVal l1 As ToolStripStatusLabel, ByVal l2 As ToolStripStatusLabel, ByVal l3 As ToolStripStatusLabel)
        l1.Text = ToolStripStatusLabel1.Text
        l2.Text = ToolStripStatusLabel2.Text
        l3.Text = ToolStripStatusLabel3.Text
    End Sub

    Private Sub karta_exitFormStatus(ByVal sender As Object, ByVal e As exitHandler)
        laduj_liste()
    End Sub
End Class
End Namespace
