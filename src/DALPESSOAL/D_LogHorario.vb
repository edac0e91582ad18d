Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_LogHorario table. It holds the key, the only column
    ''' that this project's code uses (written for D_LogHorarioCollection).
    ''' </summary>
    <Serializable()> _
    Public Class D_LogHorario
        Inherits ActiveRecord(Of D_LogHorario)

        ''' <summary>
        ''' SetDefaults depends on the schema, so SetSQLProps must run before it, and MarkNew makes
        ''' the first save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            If IsSchemaInitialized Then Return
            ' The provider is named explicitly, so this table is read and written through that
            ' provider.
            Dim schema As New TableSchema.Table("D_LogHorario", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' Only the key is defined: an Int32 auto-increment column whose value comes from the
            ' database when a new row is inserted.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_LogHorario", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_LogHorario", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' SetSQLProps returns early once the schema exists, so repeated reads cost only
                ' that check.
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_LogHorario As Integer
            Get
                Return GetColumnValue(Of Integer)("PK_LogHorario")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_LogHorario", value)
            End Set
        End Property
    End Class
End Namespace
