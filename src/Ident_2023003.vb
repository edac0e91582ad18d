' Recreates the MyBrivozaResultLog table from the current IdentOrmModel definition when it is
' absent or holds no rows. ChildRun only calls Migrate. Migrate opens a connection from DBFactory,
' checks whether the table exists and counts its rows. It then either leaves the table alone or
' drops it and creates it again. Any exception is caught inside Migrate and discarded.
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
Class Ident_2023003
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 3, 15, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.003"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Me.Migrate()
    End Sub

    ''' <summary>
    ''' Rebuilds MyBrivozaResultLog from the current model, but only while it holds no rows. Logged
    ''' rows are never dropped.
    ''' </summary>
    Sub Migrate()
        Try
            Using c = DBFactory.OpenDbConnection()

                If c.TableExists("MyBrivozaResultLog") Then
                    Dim count = c.Count(Of IdentOrmModel.MyBrivozaResultLog)()
                    ' Exit Sub inside the Using still disposes the connection. A table that holds
                    ' rows is kept as it is, even if its columns no longer match the model.
                    If count > 0 Then Exit Sub
                    c.DropTable(Of IdentOrmModel.MyBrivozaResultLog)()
                End If

                ' CreateTable is enough here, because this line is reached only when the table was
                ' absent or has just been dropped.
                c.CreateTable(Of IdentOrmModel.MyBrivozaResultLog)()
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
