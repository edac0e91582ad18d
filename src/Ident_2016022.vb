' Deletes every U_RelacaoUtilizadorExternoAluno row whose FK_UtilizadorExterno is 0, using one
' statement sent against the Ident database.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016022
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 12, 7, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Running it again removes nothing more unless new rows with 0 have appeared. Rows with
        ' any non-zero external user are kept.
        Dim sqlText As String = "DELETE FROM U_RelacaoUtilizadorExternoAluno WHERE FK_UtilizadorExterno=0;"

        SQL.X(BdItem.Ident, sqlText, SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2016.022"
    End Function
End Class
End Namespace
