''' <summary>
''' Carries one Boolean exit status, fixed at construction, to exitFormStatus event handlers.
''' </summary>
Public Class exitHandler
    Dim _exitStatus As Boolean

    Public Sub New(ByVal exitStatus As Boolean)
        _exitStatus = exitStatus
    End Sub

    Public Function GetExitStatus() As Boolean
        Return _exitStatus
    End Function
End Class
