' Adds an integer column FK_ProfessorActividadeNaoLectiva to H_Horario through the inherited
' CriaCampo, with Nothing as the fourth argument. Run forwards the school key to MotherRun, and
' ChildRun holds the change.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016021
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 27, 18, 40, 0)

        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The argument order is column name, then table, then type.
        CriaCampo("FK_ProfessorActividadeNaoLectiva", "H_Horario", BDs.DataType.INT, Nothing)

    End Sub

    Public Overrides Function Version() As String
        Return "2016.021"
    End Function
End Class
End Namespace
