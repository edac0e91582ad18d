' Creates the single-column table _NomeBdEfAdultos in the EFA database if it does not already
' exist. The usual Version, Bd, CreatedOn and Run members identify the update and pass the school
' key to MotherRun.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201304
    Inherits EFAHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Returning early when the table exists keeps a rerun from sending a CREATE TABLE that
        ' would fail on the existing name.
        If EFAHelper.VerificaExisteTabela("_NomeBdEfAdultos") Then Return
        SQL.X([Shared].BdItem.EFA, "CREATE TABLE [dbo].[_NomeBdEfAdultos] (ID TINYINT)", SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2013.004"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 10, 3, 16, 3, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
End Namespace
