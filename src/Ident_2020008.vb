' Adds columns to three summary-addendum tables in the Ident database, each only when its table
' already exists. The column definitions come from the LorroTix.IdentOrmModel classes through
' OrmLite's AddColumnIfNotExists, so the model property types decide the SQL types. Run hands off
' to the inherited MotherRun, and Version, Bd and CreatedOn identify this step through IUpdateBD.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2020008
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' One connection from IdentDataConnection.DBFactory serves all three tables, and Using
        ' disposes it even if a column add throws.
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' TableExists guards each block, so a database without this table gets no columns for
            ' it instead of an error. AddColumnIfNotExists means a rerun adds nothing.
            If db.TableExists("S_SumarioAdenda") Then
                db.AddColumnIfNotExists(Of LorroTix.IdentOrmModel.SumarioAdenda)(Function(x) x.ComResolucao, Nothing, "", True)
                db.AddColumnIfNotExists(Of LorroTix.IdentOrmModel.SumarioAdenda)(Function(x) x.Encerrada, Nothing, "", True)
            End If

            If db.TableExists("S_SumarioAdendaConsulta") Then
                db.AddColumnIfNotExists(Of LorroTix.IdentOrmModel.SumarioAdendaConsulta)(Function(x) x.DataEntrega, Nothing, "", True)
            End If

            If db.TableExists("S_SumarioAdendaLog") Then
                db.AddColumnIfNotExists(Of LorroTix.IdentOrmModel.SumarioAdendaLog)(Function(x) x.ComResolucao, Nothing, "", True)
            End If

        End Using

    End Sub


    Public Overrides Function Version() As String
        Return "2020.008"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 5, 7, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
