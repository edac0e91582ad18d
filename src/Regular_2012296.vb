Namespace LorroTix
Friend Class Regular_2012296
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    ''' <summary>
    ''' Version string reported through the RegularHelper override.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.296"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            ' Fixed creation timestamp exposed through IUpdateBD, independent of when the update
            ' runs.
            Return New Date(2017, 11, 6, 16, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Hands pkEscola to the inherited MotherRun and does nothing else itself.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is ignored, so the correction is not limited to one school's rows.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CorrigeDistribuicoes()
    End Sub

    ''' <summary>
    ''' Only level 27 courses starting in 2017 or later are touched. Year 22 distributions are
    ''' dropped and year 21 ones move to year 47, while other years keep their rows.
    ''' </summary>
    Private Sub CorrigeDistribuicoes()
        ' Uses the second FROM with joins (T-SQL style) to delete only distributions reached from
        ' a matching course through its curricular matrix and vocational module.
        InovarMais.Core.SQL.X(LorroTix.Bd.Current, "delete from V_DistribuicaoModuloVocacional from C_Curso join C_MatrizCurricular on PK_Curso = FK_Curso join V_MatrizModuloVocacional on PK_MatrizCurricular = FK_MatrizCurricular join V_DistribuicaoModuloVocacional on PK_MatrizModuloVocacional = FK_MatrizModuloVocacional where FK_NivelEnsino = 27 and FK_Ano = 22 and AnoLectivoInicio >= 2017", InovarMais.Core.SQL.EmptyParam)
        ' Running both statements again changes nothing, because no matching year 21 or 22 rows
        ' remain after the first run.
        InovarMais.Core.SQL.X(LorroTix.Bd.Current, "update V_DistribuicaoModuloVocacional set FK_Ano = 47 from C_Curso join C_MatrizCurricular on PK_Curso = FK_Curso join V_MatrizModuloVocacional on PK_MatrizCurricular = FK_MatrizCurricular join V_DistribuicaoModuloVocacional on PK_MatrizModuloVocacional = FK_MatrizModuloVocacional where FK_NivelEnsino = 27 and FK_Ano = 21 and AnoLectivoInicio >= 2017", InovarMais.Core.SQL.EmptyParam)
    End Sub
End Class
End Namespace
