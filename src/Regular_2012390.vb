Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012390
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Version 2012.390 matches the class name's number, with the dot after four digits.
        Return "2012.390"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 3, 12, 18, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Forwards pkEscola to MotherRun without doing any work itself.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' SQL.EmptyParam is passed because the statement takes no parameters: the 0 is written into
    ''' the SQL text itself.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The Catch has no exception type and an empty body, so any exception from SQL.X is
        ' swallowed. ChildRun then returns normally whether or not the delete ran.
        Try
            ' Removes presence rows whose summary key is 0. Errors are ignored, so the upgrade
            ' continues even if this delete fails.
            SQL.X(BdItem.Regular, "Delete from P_ProfessorPresenteSumario Where FK_ProfessorSumario = 0", SQL.EmptyParam)
        Catch
        End Try
    End Sub
End Class
End Namespace
