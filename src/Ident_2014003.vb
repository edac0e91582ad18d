' Inserts two descriptions into D_OrgaoGestao as an INOVAR_MAIS update. Run hands the school key
' to the inherited MotherRun. ChildRun builds both rows from one templated INSERT, and Bd,
' CreatedOn and Version identify the update.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
    Class Ident_2014003
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 04, 04, 18, 14, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' FormatWith fills {0} without escaping quotes, which works only because neither
            ' description contains a single quote; CodigoDAPP is always 0.
            Dim query As String = "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) VALUES ('{0}', 0)"
            SQL.X([Shared].BdItem.INOVAR_MAIS, query.FormatWith("Presidente da C.A.P."), SQL.EmptyParam)
            SQL.X([Shared].BdItem.INOVAR_MAIS, query.FormatWith("Presidente da Comissão Administ. Prov."), SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2014.003"
        End Function
    End Class
End Namespace
