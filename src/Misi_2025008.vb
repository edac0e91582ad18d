' GEST update 2025.008 renames the nationality code 'KOS' to 'XK' in nacionalidade_misi with one
' SQL.X update.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Misi_2025008
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.008"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 4, 29, 16, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Only rows still holding 'KOS' match, so a second run finds none and leaves the table as
        ' it is; 'KOS' is the code that update 2025.006 inserts.
        SQL.X(BdItem.GEST, "update nacionalidade_misi set sigla = 'XK' where sigla = 'KOS'", SQL.EmptyParam)
    End Sub


End Class
End Namespace
