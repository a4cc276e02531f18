Public Class ReaderEventHandler
    Dim _reader As Boolean

    ' True: logged in, False: Cancel.
    Public Sub New(ByVal reader As Boolean)
        _reader = reader
    End Sub

    ' Passes on the result of another ReaderEventHandler (AddressOf e.GetReader).
    Public Sub New(ByVal reader As Func(Of Boolean))
        _reader = reader()
    End Sub

    Public Function GetReader() As Boolean
        Return _reader
    End Function
End Class
