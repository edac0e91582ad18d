Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the E_EmailApagado table. It holds the key, the only column
    ''' that this project's code uses (written for E_EmailApagadoCollection).
    ''' </summary>
    <Serializable()> _
    Public Class E_EmailApagado
        Inherits ActiveRecord(Of E_EmailApagado)

        ''' <summary>
        ''' SetSQLProps comes first so the schema exists before SetDefaults and MarkNew act on the
        ''' record. MarkNew flags the record as new, so a save inserts a row instead of updating
        ''' one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            ' Once the schema is set up this returns at once, so the table is described and
            ' registered with the provider only on the first call.
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("E_EmailApagado", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The key is an auto-incremented Int32, so the database picks its value on insert.
            ' PK_EmailApagado must match the column name used by the property below.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_EmailApagado", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("E_EmailApagado", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_EmailApagado As Integer
            Get
                Return GetColumnValue(Of Integer)("PK_EmailApagado")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_EmailApagado", value)
            End Set
        End Property
    End Class
End Namespace
