' Holds an integer id, a name and a count, and builds a per-year key by appending the year to a
' fixed prefix.
Namespace LorroTix.Dashboard
Public Class SumariosEmFalta

    Public Property idProfessor As Integer
    Public Property professor As String
    Public Property numSumariosEmFalta As Integer

    Const PREFIX As String = "DASHBOARD.SUMARIOSEMFALTA#"
    Public Shared Function GenerateSumarioEmFaltaKey(ano As Integer) As String
        Return PREFIX & ano
    End Function
End Class
End Namespace
