Option Strict On
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the SE_SinistroResponsabilidadeAcidente table (written from its callers: the columns they use).
''' </summary>
<Serializable()>
Public Class SinistroResponsabilidadeAcidente
    Inherits ActiveRecord(Of SinistroResponsabilidadeAcidente)

    Public Sub New()
        SetSQLProps()
        SetDefaults()
        ' For a new instance the schema comes first, defaults next, then MarkNew, so the next save
        ' inserts a row.
        MarkNew()
    End Sub

    Public Sub New(keyID As Object)
        SetSQLProps()
        SetDefaults()
        ' LoadByKey uses Pk_SinistroResponsabilidadeAcidente, the only primary key column the
        ' schema defines.
        LoadByKey(keyID)
    End Sub

    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        SetDefaults()
        ' Queries one column and value; the name must match a column in
        ' SE_SinistroResponsabilidadeAcidente.
        LoadByParam(columnName, columnValue)
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then SetSQLProps()
            ' The first read of Schema from static code builds and registers the table.
            Return BaseSchema
        End Get
    End Property

    Protected Shared Sub SetSQLProps()
        ' Returns early once the schema is set up, since every constructor calls this method.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("SE_SinistroResponsabilidadeAcidente", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        ' This column name uses Pk_ casing, the same spelling the Columns structure and the XML
        ' attribute use.
        schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Pk_SinistroResponsabilidadeAcidente", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
        BaseSchema = schema
        DataService.Providers("SubSonicProviderGallerex").AddSchema("SE_SinistroResponsabilidadeAcidente", schema)
    End Sub

    <XmlAttribute("Pk_SinistroResponsabilidadeAcidente")>
    Public Property Pk_SinistroResponsabilidadeAcidente As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_SinistroResponsabilidadeAcidente)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_SinistroResponsabilidadeAcidente, value)
        End Set
    End Property

    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' This column name is used by the property accessors and works as the LoadByParam column
        ''' name.
        ''' </summary>
        Public Shared Pk_SinistroResponsabilidadeAcidente As String = "Pk_SinistroResponsabilidadeAcidente"
    End Structure

End Class
End Namespace
