' An update step that adds a NOT NULL Recuperada flag to S_Sumario's absences and backfills the
' missing class and discipline keys on summaries.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_201804
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 3, 28, 15, 35, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Because the column is NOT NULL with DEFAULT (0), SQL Server fills existing rows with 0
        ' when it is added.
        CriaCampo("Recuperada", "S_Ausencia", "BIT NOT NULL DEFAULT (0)")

        ' Summaries of type 'Escolar' take their class from M_ModuloTurma and their discipline
        ' from C_Modulo. Only rows missing either key are touched.
        Core.SQL.X(BdItem.InovarMais, "update S_Sumario set FK_Disciplina = m.Fk_Disciplina, FK_Turma = mt.Fk_Turma from S_Sumario s join M_ModuloTurma mt on s.Fk_Modulo = Pk_ModuloTurma join C_Modulo m on mt.Fk_Modulo = Pk_Modulo where s.TipoModulo = 'Escolar' and (s.FK_Turma is null or s.FK_Disciplina is null)")
        ' Summaries of type 'Profissional' take their class from M_ModuloUfcdTurma and get -1 as
        ' the discipline, since no discipline is joined here.
        Core.SQL.X(BdItem.InovarMais, "update S_Sumario set FK_Disciplina = -1, FK_Turma = mt.Fk_Turma from S_Sumario s join M_ModuloUfcdTurma mt on s.Fk_Modulo = Pk_ModuloUfcdTurma where s.TipoModulo = 'Profissional' and (s.FK_Turma is null or s.FK_Disciplina is null)")
    End Sub

    Public Overrides Function Version() As String
        Return "2018.004"
    End Function

End Class
End Namespace
