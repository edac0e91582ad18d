' Maps dbo tables for cloud file storage settings, diploma and certificate files,
' secondary-assessment logs and supervisor-communication attachments as OrmLite classes. Files are
' held as Byte() properties, so each row carries its whole file content. Every class here only
' holds data.
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.Linq.Expressions

Namespace LorroTix.ImagensOrmModel

    ''' <summary>
    ''' Keeps the settings for two storage providers side by side in one row, and ProviderType is a
    ''' free string of up to 20 characters. Which set of columns is used is decided outside this
    ''' class.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("FileCloudConfig")>
    Public Class FileCloudConfig
        Inherits OrmBaseWithStatus
        <StringLength(50)>
        Public Property RootFolder As String

        <StringLength(20)>
        Public Property ProviderType As String

        <StringLength(250)>
        Public Property S3AccessKey As String

        <StringLength(250)>
        Public Property S3SecretKey As String

        <StringLength(250)>
        Public Property S3BucketName As String

        <StringLength(250)>
        Public Property S3ServiceUrl As String

        <StringLength(250)>
        Public Property BbAccountId As String

        <StringLength(250)>
        Public Property BbApplicationKey As String

        <StringLength(250)>
        Public Property BbBucketId As String

        <StringLength(250)>
        Public Property BbBucketName As String
    End Class

    ''' <summary>
    ''' Has no Alias, so OrmLite uses the class name as the table name.
    ''' </summary>
    <Schema("dbo")>
    Public Class DiplomaCertificadoQRCode
        Inherits OrmBase

        Public Property FkHabilitacao As Integer
        Public Property FkNivelEnsino As Integer
        Public Property AnexoDiploma As Byte()
        Public Property AnexoCertificado As Byte()
        Public Property Deleted As Boolean
        <StringLength(500)>
        Public Property DeletedBy As String
        ''' <summary>
        ''' Set to Now when the object is built, so even a record with Deleted False carries a
        ''' timestamp unless DeletedOn is overwritten.
        ''' </summary>
        Public Property DeletedOn As Date = Now

    End Class

    <Schema("dbo")>
    <[Alias]("LogAvaliacoesSecundario")>
    Public Class LogAvaliacoesSecundario
        Inherits OrmBaseWithStatus

        ''' <summary>
        ''' 8000 characters is the largest fixed length for a non-Unicode varchar column in SQL
        ''' Server.
        ''' </summary>
        <StringLength(8000)>
        Public Property LogValue As String

        <StringLength(250)>
        Public Property TipoLog As String
    End Class

End Namespace



Namespace LorroTix.ImagensOrmModel
    ''' <summary>
    ''' Reopens the same namespace, so this class sits alongside the classes above.
    ''' </summary>
    <Schema("dbo")>
    Public Class AnexoComunicacaoSupervisorExterna
        Inherits OrmBase
        Public Property IDComunicacaoSupervisorExterna As Integer
        <StringLength(1000)>
        Public Property Nome As String
        Public Property Anexo As Byte()

    End Class
End Namespace
