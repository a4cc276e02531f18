Imports System.ServiceModel

Namespace SYROVEL
Partial Public Class FrmSeparacje
    Inherits System.Windows.Forms.Form

    Public Function YearsBetween(ByVal endDate As Date, ByVal startDate As Date) As Integer
        ' Birthday-style count: 2000-05-10 to 2024-05-09 gives 23.
        Dim tRet As Integer = endDate.Year - startDate.Year
        If (endDate.Month < startDate.Month) Then
            tRet -= 1
        ElseIf (endDate.Month = startDate.Month) Then
            ' A 29 February start only completes a year on 1 March in non-leap years.
            If (endDate.Day < startDate.Day) Then
                tRet -= 1
            End If
        End If

        Return tRet
    End Function

End Class

End Namespace
