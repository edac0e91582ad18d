Imports System.Data.SqlClient
Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix
''' <summary>
''' Schema step for the Imagens database that extends the FileCloudConfig table with provider, S3
''' and Bb credential columns through ServiceStack OrmLite instead of CriaCampo.
''' </summary>
Friend Class Imagens_2026005
    Inherits ImagensHelper
    Implements IUpdateBD

#Region "Propriedades"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return SQL.BdItem.Imagens
        End Get
    End Property

    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 6, 18, 14, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.005"
    End Function

#End Region

    ''' <summary>
    ''' As in the other steps, Run only forwards pkEscola to MotherRun. ChildRun ignores that value.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The connection comes from the ImagensDataConnection factory, and the Using block closes
        ' it on every exit, including the early Exit Sub when the table is missing.
        Using db = ImagensDataConnection.DBFactory.OpenDbConnection()
            ' Apenas continuar se a tabela existir
            If Not db.TableExists("FileCloudConfig") Then Exit Sub

            ' Adicionar ProviderType
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.ProviderType, Nothing, "", True)

            ' Adicionar campos S3
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.S3AccessKey, Nothing, "", True)
            ' Each column is chosen by the FileCloudConfig model property picked in its lambda, so
            ' renaming a property changes the column that call targets.
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.S3SecretKey, Nothing, "", True)
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.S3BucketName, Nothing, "", True)
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.S3ServiceUrl, Nothing, "", True)

            ' Adicionar campos com prefixo Bb
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.BbAccountId, Nothing, "", True)
            ' The four Bb fields follow the same pattern as the S3 group, each read from its own
            ' FileCloudConfig property.
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.BbApplicationKey, Nothing, "", True)
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.BbBucketId, Nothing, "", True)
            db.AddColumnIfNotExists(Of ImagensOrmModel.FileCloudConfig)(Function(x) x.BbBucketName, Nothing, "", True)
        End Using
    End Sub
End Class
End Namespace
