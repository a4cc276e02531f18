' Counts whole completed years between two dates, adding a year only once the end date reaches the
' start date's month and day.
Imports System.ServiceModel
Imports DALNORIO.Libs.EvbeRia

Namespace SYROVEL
Partial Public Class FrmRozwody
    Inherits System.Windows.Forms.Form

#Region "Metody i funkcje pomocnicze -> daty"

    Public Function YearsBetween(ByVal endDate As Date, ByVal startDate As Date) As Integer

        Dim years As Integer = endDate.Year - startDate.Year

        If endDate.Month < startDate.Month Then
            years -= 1
        ElseIf endDate.Month = startDate.Month AndAlso endDate.Day < startDate.Day Then
            years -= 1
        End If

        Return years

    End Function

#End Region

End Class
End Namespace
