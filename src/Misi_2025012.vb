' GEST update 2025.012 replaces NULL observacoes in freguesias_misi with an empty string in one
' SQL.X statement.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Misi_2025012
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.012"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 10, 31, 14, 50, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Rows that already hold any text, including '', are not matched, so running it again
        ' changes nothing; afterwards the column reads '' instead of NULL.
        SQL.X(BdItem.GEST, "update freguesias_misi set observacoes = '' where observacoes is null", SQL.EmptyParam)
    End Sub


End Class
End Namespace
