' Adds three columns to AtendimentoDT, each only if missing, and only on databases where that
' table already exists. Run passes control to the inherited MotherRun. ChildRun opens one
' connection from IdentDataConnection.DBFactory, checks for the table and then adds the columns in
' the order listed.
Imports LorroTix.IdentOrmModel
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports System.Linq.Expressions
Imports System.Data.SqlClient
Imports i9.DomeinModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2023011
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 8, 31, 11, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.011"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' On a database without AtendimentoDT nothing happens, because this step never creates
            ' the table itself.
            If c.TableExists("AtendimentoDT") Then
                c.AddColumnIfNotExists(Of AtendimentoDT)(Function(x) x.IdDTADataPedido, Nothing, "", True)
                c.AddColumnIfNotExists(Of AtendimentoDT)(Function(x) x.IdSala, Nothing, "", True)
                ' Unlike the two columns above, this one is given "1" as its default and False as
                ' the last argument.
                c.AddColumnIfNotExists(Of AtendimentoDT)(Function(x) x.DentroHorarioAtendimentoADataPedido, Nothing, "1", False)
            End If
        End Using
    End Sub
End Class
End Namespace
