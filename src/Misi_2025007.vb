' GEST update 2025.007 marks one subject, CodDisc 21915, with 'x' in the BasRec2C and BasRec3C
' columns through a single SQL.X statement.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Misi_2025007
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.007"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 4, 9, 10, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The update has no guard, so running it again rewrites the same values, and if no row has
        ' that CodDisc nothing changes.
        SQL.X(BdItem.GEST, "update disciplinasmisi set BasRec2C = 'x', BasRec3C = 'x' where CodDisc = 21915", SQL.EmptyParam)
    End Sub


End Class
End Namespace
