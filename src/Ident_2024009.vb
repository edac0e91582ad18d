' Adds three columns to I_IdentAluno in the Ident database, two text and one date/time, through
' repeated calls to the inherited CriaCampo helper. Run forwards the school key to MotherRun, and
' ChildRun holds the column list.
Imports InovarMais.Core
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024009 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 9, 12, 15, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.009"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The calls are independent, each adding one column with a BDs.DataType constant.
            ' Macau_BIRValidade uses DATETIME, while the other two use VARCHAR_50.
            CriaCampo("Macau_BIR", "I_IdentAluno", BDs.DataType.VARCHAR_50, Nothing)
            CriaCampo("Macau_BIRValidade", "I_IdentAluno", BDs.DataType.DATETIME, Nothing)
            CriaCampo("Macau_DSEDJ", "I_IdentAluno", BDs.DataType.VARCHAR_50, Nothing)
        End Sub

    End Class
#End Region
End Namespace
