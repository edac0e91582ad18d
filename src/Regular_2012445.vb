' Makes sure the ExportacaoFinalistasIGEFELog table exists, then widens its RelatorioEnvioFicheiro
' column to VARCHAR_MAX.
Imports i9.Services
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Regular_2012445
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.445"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 1, 9, 17, 0, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = AlunosDataConnection.DBFactory.OpenDbConnection()
            ' The OrmLite CreateTableIfNotExists call builds the table from the model only when it
            ' is absent, so a rerun leaves existing rows in place. The Using block closes the
            ' connection before the column is altered.
            db.CreateTableIfNotExists(Of AlunosOrmModel.ExportacaoFinalistasIGEFELog)
        End Using

        ' This has to follow the creation above, because the column can only be resized once the
        ' table exists.
        AlterarTamanhoCampoNaTabela("D_ExportacaoFinalistasIGEFELog", "RelatorioEnvioFicheiro", BDs.DataType.VARCHAR_MAX)
    End Sub

#End Region 'Methods

End Class
End Namespace
