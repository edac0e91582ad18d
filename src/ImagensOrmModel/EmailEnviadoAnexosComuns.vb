' Two OrmLite table mappings in the dbo schema. EmailEnviadoAnexoPorEmail has no Alias on the
' class, so its table is named after the class; each row links FK_EmailEnviado to
' FK_EmailEnviadoAnexo and stores the NomeAnexo used there. EmailEnviadoAnexo maps to
' EmailEnviadoAnexosComuns and holds the attachment bytes together with their SHA1Hash.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.Linq.Expressions
Imports LorroTix
Imports ServiceStack.OrmLite.OrmLiteUtils

Namespace LorroTix.ImagensOrmModel

    <ServiceStack.OrmLite.SchemaAttribute("dbo")> _
    Public Class EmailEnviadoAnexoPorEmail


        <AutoIncrement()>
        <PrimaryKey()>
        <[Alias]("Pk_EmailEnviadoAnexoPorEmail")>
        Public Property Id As Integer


        Public Property FK_EmailEnviado AS Integer
        Public Property FK_EmailEnviadoAnexo AS Integer
        <StringLength(255)> Public Property NomeAnexo AS String

        ''' <summary>
        ''' Nullable, so a row may carry no FK_FileRelation value and the column stores NULL.
        ''' </summary>
        Public Property FK_FileRelation As Integer?

        Public Sub New()
        End Sub

    End Class

    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    <ServiceStack.DataAnnotations.Alias("EmailEnviadoAnexosComuns")>
    Public Class EmailEnviadoAnexo
        Inherits OrmBaseWithStatus

        ''' <summary>
        ''' Overrides the Id inherited from OrmBaseWithStatus so the key can be database-generated
        ''' and mapped to the PK_EmailEnviadoAnexo column.
        ''' </summary>
        <AutoIncrement()>
        <PrimaryKey()>
        <[Alias]("PK_EmailEnviadoAnexo")>
        Public Overrides Property Id As Integer

        Public Property FicheiroAnexo As Byte()
        <StringLength(255)> Public Property SHA1Hash As String

        Public Sub New()
        End Sub

    End Class

End Namespace
