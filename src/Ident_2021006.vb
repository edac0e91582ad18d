' Removes the L_FiltrosRegular table from the Ident database with a plain DROP TABLE run through
' SQL.X. SQL.EmptyParam is passed because the statement has no parameters.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021006
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Any exception from the drop is caught and discarded, so the step completes whether or
        ' not the table was still there. The error is neither logged nor rethrown.
        Try
            SQL.X(BDs.Ident, "drop table L_FiltrosRegular", SQL.EmptyParam)
        Catch ex As Exception

        End Try


    End Sub


    Public Overrides Function Version() As String
        Return "2021.006"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 4, 7, 16, 00, 00)
        End Get
    End Property

End Class
End Namespace
