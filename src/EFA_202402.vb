' Brings the EFA database to version 2024.002. Run passes control to the inherited MotherRun.
' ChildRun opens one connection, creates any missing Matricula, Turma and Sumario tables from the
' EFAOrmModel classes, then changes the Sumario column of EFA_Sumario to VARCHAR(MAX).
Imports InovarMais
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
' ==========================================+
' 2024.002
Class EFA_202402
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 8, 30, 18, 0, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The connection is disposed when the Using block ends. OrmLite's CreateTableIfNotExists
        ' checks for each table first, so running this step again keeps existing tables and their
        ' rows.
        Using Db = EFADataConnection.DBFactory.OpenDbConnection
            Db.CreateTableIfNotExists(Of EFAOrmModel.Matricula)
            Db.CreateTableIfNotExists(Of EFAOrmModel.MatriculaModulo)
            Db.CreateTableIfNotExists(Of EFAOrmModel.Turma)
            Db.CreateTableIfNotExists(Of EFAOrmModel.TurmaModulo)
            Db.CreateTableIfNotExists(Of EFAOrmModel.TurmaModuloProfessor)

            Db.CreateTableIfNotExists(Of EFAOrmModel.Sumario)
            Db.CreateTableIfNotExists(Of EFAOrmModel.SumarioAusencia)

            ' Takes no Db argument, so it does not go through the connection opened above.
            AlterarTamanhoCampoNaTabela("EFA_Sumario", "Sumario", "VARCHAR(MAX)")

        End Using

    End Sub

    ''' <summary>
    ''' Same label as the header comment above the class.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2024.002"
    End Function
End Class


End Namespace
