' Creates the Rascunhos table from its IdentOrmModel definition if the own database lacks it. The
' connection comes from IdentDataConnection.DBFactory and is disposed by the Using block. Run
' passes control to the inherited MotherRun.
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
Class Ident_2023013
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 8, 31, 13, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.013"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using c = IdentDataConnection.DBFactory.OpenDbConnection()
            ' An existing Rascunhos table keeps its current columns even after the model changes.
            c.CreateTableIfNotExists(Of Rascunhos)()
        End Using

    End Sub
End Class
End Namespace
