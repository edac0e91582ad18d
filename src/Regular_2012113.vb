' Defines update step 2012.113 for the Regular database. It passes five int columns for
' M_MatriculaRefeicoes to CriaCampo. It then runs one UPDATE per (Codigo_Interno, discipline)
' pair, which sets FK_TipoAvaliacao to 1 on the matching C_DistribuicaoCurricular rows. Finally it
' calls DisponibilizaTipoDeAvaliacaoPara four times.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions


Namespace LorroTix

    Friend Class Regular_2012113 : Inherits RegularHelper : Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 5, 20, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            'Diversificado criar campos para cada dia da semana
            CriaCampo("LancheSegunda", "M_MatriculaRefeicoes", "int", Nothing)
            CriaCampo("LancheTerca", "M_MatriculaRefeicoes", "int", Nothing)
            CriaCampo("LancheQuarta", "M_MatriculaRefeicoes", "int", Nothing)
            CriaCampo("LancheQuinta", "M_MatriculaRefeicoes", "int", Nothing)
            CriaCampo("LancheSexta", "M_MatriculaRefeicoes", "int", Nothing)

            'corrigir tipos de avaliação para INOVAR
            'Artística 1 e 2
            AlteraTipoDeAvaliacao(370, 168)
            AlteraTipoDeAvaliacao(370, 5)

            'CET 1
            AlteraTipoDeAvaliacao(371, 168)
            AlteraTipoDeAvaliacao(371, 5)
            AlteraTipoDeAvaliacao(371, 43)
            AlteraTipoDeAvaliacao(371, 31)
            AlteraTipoDeAvaliacao(371, 13)
            AlteraTipoDeAvaliacao(371, 14)
            AlteraTipoDeAvaliacao(371, 15)
            AlteraTipoDeAvaliacao(371, 16)
            AlteraTipoDeAvaliacao(371, 19)
            AlteraTipoDeAvaliacao(371, 20)

            'CET 2
            AlteraTipoDeAvaliacao(372, 168)
            AlteraTipoDeAvaliacao(372, 5)
            AlteraTipoDeAvaliacao(372, 42)
            AlteraTipoDeAvaliacao(372, 13)
            AlteraTipoDeAvaliacao(372, 14)
            AlteraTipoDeAvaliacao(372, 15)
            AlteraTipoDeAvaliacao(372, 16)
            AlteraTipoDeAvaliacao(372, 528)
            AlteraTipoDeAvaliacao(372, 20)

            'CET 3
            AlteraTipoDeAvaliacao(373, 168)
            AlteraTipoDeAvaliacao(373, 5)
            AlteraTipoDeAvaliacao(373, 42)
            AlteraTipoDeAvaliacao(373, 13)
            AlteraTipoDeAvaliacao(373, 14)
            AlteraTipoDeAvaliacao(373, 15)
            AlteraTipoDeAvaliacao(373, 16)
            AlteraTipoDeAvaliacao(373, 529)
            AlteraTipoDeAvaliacao(373, 20)

            ' Each call passes 1 as its second argument, the same value that AlteraTipoDeAvaliacao
            ' writes into FK_TipoAvaliacao.
            DisponibilizaTipoDeAvaliacaoPara(6, 1)
            DisponibilizaTipoDeAvaliacaoPara(11, 1)
            DisponibilizaTipoDeAvaliacaoPara(12, 1)
            DisponibilizaTipoDeAvaliacaoPara(13, 1)

        End Sub

        ''' <summary>
        ''' Distribution rows are joined to their matrix and course so that rows can be chosen by
        ''' Codigo_Interno. For example, (371, 13) updates every discipline-13 row in any matrix of
        ''' a course with code 371. An UPDATE that matches no rows changes nothing. Single quotes in
        ''' By() are doubled so the value stays inside its quoted literal, and both integers are
        ''' placed in the text without quotes.
        ''' </summary>
        Private Sub AlteraTipoDeAvaliacao(codInterno As Integer, pkDisciplina As Integer)
            SQL.X([Shared].BdItem.Regular, $"UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = 1, ModifiedBy = '{Replace(By(), "'", "''")}', ModifiedOn = GETDATE() FROM C_DistribuicaoCurricular JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular JOIN C_Curso ON FK_Curso = PK_Curso WHERE Codigo_Interno = {codInterno} AND FK_Disciplina = {pkDisciplina}", SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.113"
        End Function
    End Class

End Namespace
