' Index step for the Regular target that adds an index on
' C_CorrespondenciaTipoDisciplinasSecundario. Run forwards the school key to the inherited
' MotherRun, and ChildRun creates the index inside a guard.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports SubSonic
Namespace LorroTix

Class Regular_2012503
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.503"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 8, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Any exception from CriaIndex is caught and dropped, so a failed index creation does not
        ' stop the run and leaves no trace.
        Try
            ' # Adicionar Index 'Idx_CorrespondenciaTipoDisciplinasSecundario_MatrizCurricular' ao campo 'Fk_MatrizCurricular' da tabela 'C_CorrespondenciaTipoDisciplinasSecundario'
            CriaIndex("C_CorrespondenciaTipoDisciplinasSecundario",
                      "Idx_CorrespondenciaTipoDisciplinasSecundario_MatrizCurricular",
                      {"Fk_MatrizCurricular"},
                      {"Fk_TipoDisciplina"})
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
