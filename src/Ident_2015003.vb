' Adds six tracking columns to I_IdentAluno in the INOVAR_MAIS database: CreatedOn, ModifiedOn and
' DeletedOn as DATETIME, each paired with a matching By column of VARCHAR_255. Run passes the
' school key to the inherited MotherRun, and ChildRun issues the six CriaCampo calls, all with
' Nothing as the fourth argument.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2015003
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 01, 29, 16, 51, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The column named CreatedOn is separate from this class's CreatedOn property; here it
            ' is only a column name passed to CriaCampo.
            CriaCampo("CreatedOn", "I_IdentAluno", BDs.DataType.DATETIME, Nothing)
            CriaCampo("CreatedBy", "I_IdentAluno", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("ModifiedOn", "I_IdentAluno", BDs.DataType.DATETIME, Nothing)
            CriaCampo("ModifiedBy", "I_IdentAluno", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("DeletedOn", "I_IdentAluno", BDs.DataType.DATETIME, Nothing)
            CriaCampo("DeletedBy", "I_IdentAluno", BDs.DataType.VARCHAR_255, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.003"
        End Function
    End Class
End Namespace
