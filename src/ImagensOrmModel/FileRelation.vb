' Maps dbo.FileRelation rows, each pairing a FileName of up to 250 characters with an integer
' FileId; the database generates Id.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations

Namespace LorroTix.ImagensOrmModel
<ServiceStack.OrmLite.SchemaAttribute("dbo")> _
Public Class FileRelation

    <AutoIncrement>
    <PrimaryKey>
    Public Property Id As Integer

    <StringLength(250)> Public Property FileName As String
    Public Property FileId As Integer

    Public Sub New()
    End Sub

End Class


End Namespace
