' Adds three columns to H_Horario through the inherited CriaCampo, whose arguments here are column
' name, table, type and a fourth value.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016013
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 7, 27, 10, 49, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaCampo("listaAlunos", "H_Horario", BDs.DataType.TEXT, Nothing)
        ' Unlike the two text columns, this integer column gets 0 as the fourth argument instead
        ' of Nothing.
        CriaCampo("FK_HorarioAlunosDisciplinaProfessor", "H_Horario", BDs.DataType.INT, 0)
        CriaCampo("listaTurmas", "H_Horario", BDs.DataType.VARCHAR_255, Nothing)

    End Sub

    Public Overrides Function Version() As String
        Return "2016.013"
    End Function
End Class
End Namespace
