' OrmLite mapping for the dbo File table. Each row stores content bytes with their length and
' hash, creation and last-access times, and cloud path, id and zip password fields. The database
' generates Id.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations

Namespace LorroTix.ImagensOrmModel
<ServiceStack.OrmLite.SchemaAttribute("dbo")> _
Public Class File

    <AutoIncrement>
    <PrimaryKey>
	Public Property Id As Integer

	Public Property ContentBytes As Byte()
    Public Property ContentLengh As Integer
    <StringLength(250)> Public Property ContentHash As String

    Public Property CreatedOn As DateTime
    Public Property LastAccess As DateTime

    <StringLength(250)> Public Property CloudPath As String
    <StringLength(50)> Public Property CloudId As String
    <StringLength(50)> Public Property ZipPassword as String

    Public Sub New()
	End Sub

End Class

End Namespace
