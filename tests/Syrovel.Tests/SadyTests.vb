''' <summary>
''' The court list (Sady) as start.vb runs it, against the table sady.
''' </summary>
Public Class SadyTests
    Implements IDisposable

    ''' <summary>
    ''' Dialogs starts its timer when it is constructed. Any message box the court list raises is
    ''' then closed and recorded instead of blocking the test, until Dispose stops the timer.
    ''' </summary>
    Private ReadOnly _dialogs As New Dialogs
    ''' <summary>
    ''' The exitFormStatus handler in Open fills this list. The tests compare it with the exact
    ''' sequence of events, order included.
    ''' </summary>
    Private ReadOnly _events As New List(Of String)

    ''' <summary>
    ''' Shows the list through slownikSady; each event it raises goes to _events as status|symbol|number|mark.
    ''' </summary>
    Private Function Open() As Sady.frmSady
        Dim okno As New Sady.slownikSady
        ' Each event becomes one string. Choosing SOWA department 3 gives "True|SOWA|3|RC"; an
        ' event with empty court fields gives "False|||".
        AddHandler okno.exitFormStatus, Sub(s, e) _events.Add(String.Join("|", e.GetExitStatus, e.GetCourtSymbol, e.GetCourtNumber, e.GetCourtWydz))
        okno.ConnectionString = Db.ConnectionString
        okno.UserName = "admin"
        ' The frmSady is taken from the field "fs" before run is called, so ShowAndWait can hook
        ' its Shown event in time.
        Dim form = Ui.Part(Of Sady.frmSady)(okno, "fs")
        Ui.ShowAndWait(form, Sub() okno.run(20, 20))
        Return form
    End Function

    <Fact>
    Public Sub List_ShowsSady_AndChoiceRaisesTheCourt()
        Dim form = Open()
        Dim grid = Ui.Part(Of DataGridView)(form, "DataGridView1")

        Dim expected = Db.Rows("SELECT symbol, nr_wydz, ozn_wydz FROM sady").
            Select(Function(r) String.Join("|", r("symbol"), r("nr_wydz"), r("ozn_wydz"))).OrderBy(Function(s) s)
        Dim shown = grid.Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) String.Join("|", r.Cells("k_symbol").Value, r.Cells("k_nr_wydz").Value, r.Cells("k_ozn_wydz").Value)).OrderBy(Function(s) s)
        Assert.Equal(expected, shown)

        Dim row = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("k_symbol").Value = "SOWA" And r.Cells("k_nr_wydz").Value = "3")
        grid.CurrentCell = row.Cells(0)
        form.wybierz()

        ' The test expects two events in this order: the chosen court, then a False event with
        ' empty fields.
        Assert.Equal({"True|SOWA|3|RC", "False|||"}, _events)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub ClosingWithoutChoice_RaisesOnlyFalse()
        Dim form = Open()

        form.Close()

        Assert.Equal({"False|||"}, _events)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _dialogs.Dispose()
        ' Disposes every open form and pumps messages, so the next test starts with no windows
        ' left.
        Ui.CloseAll()
    End Sub
End Class
