' Defines a Misi database update step that adds two kinship entries to Parentesco_MISI with fixed
' IDs: cousin, in masculine and feminine forms. ChildRun calls InsereParentesco once per entry.
' That sub runs a guarded insert through SQL.X, with the ID and text as parameters.
Imports InovarMais.Core
Imports System.Data.SqlClient
Namespace LorroTix
Class Misi_2026024
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Misi
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.024"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 26, 12, 00, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The IF NOT EXISTS check on ID makes a rerun skip rows already present. IDENTITY_INSERT is
    ''' turned on so the explicit ID can be written, then off, since SQL Server allows it on one
    ''' table per session. CodPar and IDWinga are fixed at 99.
    ''' </summary>
    Private Shared Sub InsereParentesco(id As Integer, descricao As String)
        SQL.X(InovarMais.Core.Shared.BdItem.Misi,
              "IF NOT EXISTS (SELECT 1 FROM Parentesco_MISI WHERE ID = @id) " &
              "BEGIN " &
              "SET IDENTITY_INSERT Parentesco_MISI ON; " &
              "INSERT INTO Parentesco_MISI (ID, CodPar, Parentesco, IDWinga) VALUES (@id, 99, @descricao, 99); " &
              "SET IDENTITY_INSERT Parentesco_MISI OFF; " &
              "END",
              SQL.Parameter("id", id),
              SQL.Parameter("descricao", descricao))
    End Sub

    Public Overloads Overrides Sub ChildRun(pkEscola As Integer)
        InsereParentesco(14, "Primo")
        InsereParentesco(15, "Prima")
    End Sub

End Class
End Namespace
