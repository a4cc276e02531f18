' Closes and disposes the form when its timer first ticks.
Namespace SYROVEL
Public Class FrmInfo
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
