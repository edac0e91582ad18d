' Schema step for the Regular database that adds three columns to M_OfertaProfessor. Run hands the
' school key to the inherited MotherRun, and the column work sits in the overridden ChildRun.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports SubSonic
Namespace LorroTix
Class Regular_2012495 : Inherits RegularHelper : Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 8, 25, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.495"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each CriaCampo call gives the column, then the table, then the type; two INT columns and
        ' one DATETIME column are added here.
        CriaCampo("Fk_OfertaProfessorSubstituido", "M_OfertaProfessor", BDs.DataType.INT, Nothing)
        CriaCampo("DataAtribuicao", "M_OfertaProfessor", BDs.DataType.DATETIME, Nothing)
        CriaCampo("Fk_MotivoSubstituicao", "M_OfertaProfessor", BDs.DataType.INT, Nothing)

    End Sub

End Class
End Namespace
