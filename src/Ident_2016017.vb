' Adds a NumSigo column of type VARCHAR_500 to I_IdentAluno, passing Nothing as the fourth
' argument to the inherited CriaCampo. Run hands the school key to MotherRun, and ChildRun holds
' the change itself.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016017
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 9, 7, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaCampo("NumSigo", "I_IdentAluno", BDs.DataType.VARCHAR_500, Nothing)

    End Sub

    Public Overrides Function Version() As String
        Return "2016.017"
    End Function
End Class
End Namespace
