Namespace SYROVEL
Public Class exitHandler
    Dim _exitStatus As Boolean
    ' Which card closed: FrmRozwody (D-R1) passes 1, FrmSeparacje (D-S1) 2.
    Dim _formType As Integer

    ''' <summary>
    ''' Both values are fixed here; the class exposes no setters, so each close outcome needs its
    ''' own instance.
    ''' </summary>
    Public Sub New(ByVal exitStatus As Boolean, ByVal formType As Integer)
        _exitStatus = exitStatus
        _formType = formType
    End Sub

    Public Function GetExitStatus() As Boolean
        Return _exitStatus
    End Function
End Class
End Namespace
