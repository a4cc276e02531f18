' WinForms under Mono keeps one message queue per thread: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms: shows them, waits with a time cap, reaches their designer parts.
''' </summary>
Friend Module Ui
    ''' <summary>
    ''' Runs the message loop until the condition holds or the time is up.
    ''' </summary>
    Public Function PumpUntil(condition As Func(Of Boolean), Optional milliseconds As Integer = 3000) As Boolean
        Dim watch = Stopwatch.StartNew()
        While Not condition()
            If watch.ElapsedMilliseconds > milliseconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Shows the form through the program's call and waits for its Shown event, so the form's own
    ''' Shown handler has run before the test types into it.
    ''' </summary>
    Public Sub ShowAndWait(form As Form, show As Action)
        Dim shown = False
        AddHandler form.Shown, Sub() shown = True
        show()
        Assert.True(PumpUntil(Function() shown), form.Name & " was not shown")
    End Sub

    ''' <summary>
    ''' A Friend designer control (a Friend property over the WithEvents field) or a private field.
    ''' </summary>
    Public Function Part(Of T)(owner As Object, name As String) As T
        Const flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p = owner.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(owner), T)
        Return CType(owner.GetType().GetField(name, flags).GetValue(owner), T)
    End Function

    ''' <summary>
    ''' Calls one of the form's private event handlers, as the event would.
    ''' </summary>
    Public Sub Handler(owner As Object, name As String)
        owner.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(owner, {owner, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Makes the grid row whose first cell holds the value the current (selected) row.
    ''' </summary>
    Public Function SelectRow(grid As DataGridView, column As String, value As String) As DataGridViewRow
        Dim row = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(column).Value) = value)
        grid.CurrentCell = row.Cells(column)
        Application.DoEvents()
        Return row
    End Function

    Public Sub CloseAll()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Application.DoEvents()
    End Sub
End Module

''' <summary>
''' While it lives, a timer closes every message box the program shows and keeps its text, and runs
''' the test's action on a modal window of the program when that opens. A modal window still open
''' 4 s later is closed, so no test hangs.
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    ''' <summary>The title of each message box, in the order of Texts.</summary>
    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly _timer As New Timer With {.Interval = 50}
    Private ReadOnly _actions As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly _seen As New Dictionary(Of Form, Date)

    Public Sub New()
        AddHandler _timer.Tick, AddressOf Tick
        _timer.Start()
    End Sub

    ''' <summary>
    ''' The button message boxes are answered with (e.g. DialogResult.No); None closes them unanswered.
    ''' </summary>
    Public Property Answer As DialogResult = DialogResult.None

    Public Sub OnOpen(Of T As Form)(action As Action(Of T))
        _actions(GetType(T)) = Sub(f) action(CType(f, T))
    End Sub

    Public Function Opened(Of T As Form)() As Boolean
        Return _seen.Keys.OfType(Of T)().Any()
    End Function

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                If Not f.Visible Then Continue For
                Texts.Add(Ui.Part(Of String)(f, "msgbox_text"))
                Captions.Add(f.Text)
                Dim button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = Answer.ToString())
                If Answer <> DialogResult.None AndAlso button IsNot Nothing Then button.PerformClick() Else f.Close()
            ElseIf f.Modal AndAlso f.Visible Then
                If Not _seen.ContainsKey(f) Then
                    _seen(f) = Now
                    ' Posted, so the action (and any message box it opens) runs outside this tick.
                    If _actions.ContainsKey(f.GetType()) Then f.BeginInvoke(_actions(f.GetType()), f)
                ElseIf (Now - _seen(f)).TotalSeconds > 4 Then
                    f.Close()
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
