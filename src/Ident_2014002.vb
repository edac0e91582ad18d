' Schema update for the INOVAR_MAIS database that renames one table by appending "_unused" to its
' name. Run passes the school key to the inherited MotherRun, while ChildRun holds the rename. Bd,
' CreatedOn and Version identify the update through IUpdateBD and the base class.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014002
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 01, 31, 12, 45, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            AlteraNomeTabela("D_EscolasAgrupamentoConfiguracoesAnoLectivo", "D_EscolasAgrupamentoConfiguracoesAnoLectivo_unused")
        End Sub

        Public Overrides Function Version() As String
            Return "2014.002"
        End Function
    End Class
End Namespace
