' GEST update 2025.014 adds one private school to EscolasPrivado_MISI unless a row with its code
' already exists.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Misi_2025014
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.014"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 12, 18, 34, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The existence check and the insert travel in one T-SQL batch, so the guard runs on the
        ' server. The two joined literals read "codigo ='1106576'", and the code is quoted as a
        ' string in both places.
        SQL.X(BdItem.GEST, "IF NOT EXISTS (SELECT * FROM EscolasPrivado_MISI WHERE codigo =" & "'1106576') insert into EscolasPrivado_MISI (codigo, designacao) values ('1106576', 'Externato Marcelino Champagnat')", SQL.EmptyParam)
    End Sub


End Class
End Namespace
