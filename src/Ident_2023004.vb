' Runs the same MyBrivozaResultLog rebuild again on databases where the table is missing or empty,
' using the current model definition. ChildRun calls Migrate. Migrate checks that the table
' exists, counts its rows, drops the table if it is empty and then creates it. A table that holds
' rows is left unchanged.
Imports LorroTix.IdentOrmModel
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports System.Linq.Expressions
Imports System.Data.SqlClient
Imports i9.DomeinModel
Imports LorroTix.IdentDataConnection
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023004
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 5, 5, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.004"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Me.Migrate()
    End Sub

    ''' <summary>
    ''' Same rebuild as 2023.003. Rows already in MyBrivozaResultLog prevent any drop.
    ''' </summary>
    Sub Migrate()
        ' Errors from any of the calls below are caught and not reported, so they never fail the
        ' step.
        Try
            Using c = DBFactory.OpenDbConnection()

                If c.TableExists("MyBrivozaResultLog") Then
                    Dim count = c.Count(Of IdentOrmModel.MyBrivozaResultLog)()
                    ' The Using block still disposes the connection on this early exit.
                    If count > 0 Then Exit Sub
                    c.DropTable(Of IdentOrmModel.MyBrivozaResultLog)()
                End If

                ' CreateTableIfNotExists does nothing if a table with this name is already present
                ' when this line runs.
                c.CreateTableIfNotExists(Of IdentOrmModel.MyBrivozaResultLog)()
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
