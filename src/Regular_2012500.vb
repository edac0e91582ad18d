' Schema step for the Regular target that resizes an existing column rather than adding one. Run
' forwards the school key to the inherited MotherRun, and ChildRun makes the single change.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports SubSonic
Namespace LorroTix
Class Regular_2012500 : Inherits RegularHelper : Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 23, 10, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.500"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' # Alterar tamanho do Campo 'Alunos' para VARCHAR_1000 na tabela 'M_AlunosDisciplinaProfessor'
        AlterarTamanhoCampoNaTabela("M_AlunosDisciplinaProfessor", "Alunos", BDs.DataType.VARCHAR_1000)
    End Sub

End Class
End Namespace
