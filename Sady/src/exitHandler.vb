''' <summary>
''' Carries a close result and, optionally, a court's symbol, number and division designation, each
''' fixed by a constructor and read back through a getter.
''' </summary>
Public Class exitHandler
    Dim _exitStatus As Boolean
    ''' <summary>
    ''' With the one-argument constructor these stay empty, so the court getters return empty
    ''' strings rather than Nothing.
    ''' </summary>
    Dim _courtSymbol As String = ""
    Dim _courtNumber As String = ""
    Dim _courtWydz As String = ""

    Public Sub New(ByVal exitStatus As Boolean)
        _exitStatus = exitStatus
    End Sub

    Public Sub New(ByVal exitStatus As Boolean, ByVal symbol As String, ByVal nr_wydz As String, ByVal ozn_wydz As String)
        _exitStatus = exitStatus
        _courtSymbol = symbol
        _courtNumber = nr_wydz
        _courtWydz = ozn_wydz
    End Sub

    Public Function GetExitStatus() As Boolean
        Return _exitStatus
    End Function

    Public Function GetCourtSymbol() As String
        Return _courtSymbol
    End Function

    Public Function GetCourtNumber() As String
        Return _courtNumber
    End Function

    Public Function GetCourtWydz() As String
        Return _courtWydz
    End Function
End Class
