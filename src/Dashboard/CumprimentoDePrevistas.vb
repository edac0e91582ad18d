' Carries a date, a red-line percentage and a label-to-value map, and builds a per-year key by
' appending the year to a fixed prefix.
Namespace LorroTix.Dashboard
Public Class CumprimentoDePrevistas
    Public Property data As Date
    Public Property percentagemRedLine As Double
    Public Property dataSource As New Dictionary(Of String, Double)


    Const PREFIX As String = "DASHBOARD.CUMPRIMENTODEPREVISTAS#"
    Public Shared Function GenerateCumprimentosDePrevistasKey(ano As Integer) As String
        Return PREFIX & ano
    End Function
End Class
End Namespace
