' Defines an EFA update step whose ChildRun opens one connection and adds twelve columns across
' five ORM model types. It then widens Sumario in EFA_Sumario to VARCHAR(MAX) and runs MigraEFA.
' Run forwards the school key to the inherited MotherRun, and CreatedOn and Version return fixed
' values.
Imports LorroTix.EFAOrmModel
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports ServiceStack.OrmLite
Imports SubSonic

Namespace LorroTix
Friend Class EFA_202403
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Efa
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 11, 05, 18, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The connection comes from EFADataConnection.DBFactory and is disposed when the Using
        ' block ends, which is after MigraEFA.Run returns.
        Using Db = EFADataConnection.DBFactory.OpenDbConnection
            ' Each column is chosen by a lambda over a model property, so its name follows that
            ' property in the ORM model. Every call passes the same remaining arguments: Nothing,
            ' an omitted one, and True.
            Db.AddColumnIfNotExists(Of Matricula)(Function(x) x.pkMatriculaOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of Matricula)(Function(x) x.pkTurmaOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of MatriculaModulo)(Function(x) x.pkMatriculaOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of MatriculaModulo)(Function(x) x.pkMatriculaModuloUFCDOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of MatriculaModulo)(Function(x) x.pkMatriculaModuloOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of Turma)(Function(x) x.pkTurmaOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of TurmaModulo)(Function(x) x.pkTurmaOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of TurmaModulo)(Function(x) x.pkTurmaModuloUFCDOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of TurmaModulo)(Function(x) x.pkTurmaModuloOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of TurmaModuloProfessor)(Function(x) x.pkTurmaModuloOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of TurmaModuloProfessor)(Function(x) x.pkTurmaModuloUFCDOriginal, Nothing,, True)
            Db.AddColumnIfNotExists(Of TurmaModuloProfessor)(Function(x) x.pkTurmaOriginal, Nothing,, True)

            ' Runs after the column additions and before the migration, and names the table and
            ' column by string rather than through the model.
            AlterarTamanhoCampoNaTabela("EFA_Sumario", "Sumario", "VARCHAR(MAX)")

            ' MigraEFA.Run opens its own connections and gets no reference to Db. It runs here,
            ' so the step finishes only after the migration does.
            MigraEFA.Run()
        End Using

    End Sub

    Public Overrides Function Version() As String
        Return "2024.003"
    End Function
End Class
End Namespace
