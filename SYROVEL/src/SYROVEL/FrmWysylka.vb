' Window whose only button simply closes it.
Namespace SYROVEL
Public Class FrmWysylka

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace
