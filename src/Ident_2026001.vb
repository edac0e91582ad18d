' Calls the base helper CriaAnoEscolar once with fixed arguments, among them the code CL and the
' text Curso Livre; Run forwards to the base MotherRun.
Namespace LorroTix
Friend Class Ident_2026001
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 2, 19, 16, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.001"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The numeric arguments go unchanged to CriaAnoEscolar. pkEscola is not used, so every
        ' school gets the same call.
        CriaAnoEscolar(108, "CL", 1, 48, "CL", "Curso Livre")
    End Sub

End Class
End Namespace
