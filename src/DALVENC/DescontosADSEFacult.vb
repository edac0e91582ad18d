Imports SubSonic

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the DescontosADSEFacult table. It holds the key, the only column
    ''' that this project's code uses (written for DescontosADSEFacultCollection).
    ''' </summary>
    <Serializable()> _
    Public Class DescontosADSEFacult
        Inherits ActiveRecord(Of DescontosADSEFacult)

        ''' <summary>
        ''' SetSQLProps runs first so the table schema exists before SetDefaults reads its columns,
        ''' and MarkNew flags the record as unsaved so that saving it inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            ' The schema is built once per class, and later calls reuse the existing BaseSchema.
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("DescontosADSEFacult", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.SchemaName = "dbo"
            ' ID is the only column mapped here. It is the primary key and is auto-incremented, so
            ' the database assigns it on insert.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "ID", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            ' Registering the schema with the named provider lets that provider resolve this table
            ' by name.
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosADSEFacult", schema)
        End Sub

        ''' <summary>
        ''' This works without an instance, because it builds the schema on first access.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' This reads and writes the ID column through the base record's column storage.
        ''' </summary>
        Public Property Id As Integer
            Get
                Return GetColumnValue(Of Integer)("ID")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("ID", value)
            End Set
        End Property
    End Class
End Namespace
