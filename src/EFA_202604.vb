' Brings the EFA database to version 2026.004 by adding IdCategoriaAvaliacao to the
' CursoProprioArea table that 2025.001 creates. Run passes control to the inherited MotherRun, and
' ChildRun opens one connection for this single step.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
' ==========================================+
' 2026.004
Class EFA_202604
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 9, 7, 15, 30, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using Db = EFADataConnection.DBFactory.OpenDbConnection
            ' The lambda must name a property declared on EFAOrmModel.CursoProprioArea, or the
            ' code does not compile. The Nothing, "" and True arguments match the column steps in
            ' 2025.001.
            Db.AddColumnIfNotExists(Of EFAOrmModel.CursoProprioArea)(Function(x) x.IdCategoriaAvaliacao, Nothing, "", True)
        End Using

    End Sub

    Public Overrides Function Version() As String
        Return "2026.004"
    End Function
End Class
End Namespace
