' Schema step for the Regular target that gives two professor synthesis tables a text column. Run
' forwards the school key to the inherited MotherRun, and ChildRun holds the changes.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports SubSonic
Namespace LorroTix
Class Regular_2012497 : Inherits RegularHelper : Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 14, 17, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.497"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both tables get the same column name and VARCHAR_2000 type, so code reading Sintese can
        ' treat them alike.
        CriaCampo("Sintese", "P_ProfessorSintesesAvaliacao", BDs.DataType.VARCHAR_2000, Nothing)
        CriaCampo("Sintese", "P_ProfessorSintesesDominiosAvaliacao", BDs.DataType.VARCHAR_2000, Nothing)
    End Sub

End Class
End Namespace
