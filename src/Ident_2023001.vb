' Adds CreatedBy and CreatedOn columns to the AnosCriteriosAvaliacaoSemestres table, each only
' where it is missing. Run passes control to the inherited MotherRun. ChildRun opens a connection
' from IdentDataConnection.DBFactory, adds both columns in turn and disposes the connection when
' the Using block ends.
Imports LorroTix.IdentOrmModel.CriteriosSemestre
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports LorroTix.IdentOrmModel
Imports System.Linq.Expressions
Imports System.Data.SqlClient

Namespace LorroTix
Class Ident_2023001
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 1, 24, 11, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.001"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' The property selector decides the column name, so renaming the model property
            ' changes which column is checked and added.
            db.AddColumnIfNotExists(Of AnosCriteriosAvaliacaoSemestres)(Function(x) x.CreatedBy, Nothing, "", True)
            db.AddColumnIfNotExists(Of AnosCriteriosAvaliacaoSemestres)(Function(x) x.CreatedOn, Nothing, "", True)
        End Using
    End Sub
End Class
End Namespace
