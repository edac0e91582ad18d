Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_UtilizadorAutorizaFalta table. It holds the key, the only column
    ''' that this project's code uses (written for D_UtilizadorAutorizaFaltumCollection).
    ''' </summary>
    <Serializable()> _
    Public Class D_UtilizadorAutorizaFaltum
        Inherits ActiveRecord(Of D_UtilizadorAutorizaFaltum)

        ''' <summary>
        ''' SetSQLProps must come before SetDefaults, which reads the schema, and MarkNew flags the
        ''' record so saving inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            If IsSchemaInitialized Then Return
            ' The class name and the table name differ: the schema and the provider registration
            ' use the table name D_UtilizadorAutorizaFalta.
            Dim schema As New TableSchema.Table("D_UtilizadorAutorizaFalta", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The key is auto-increment, so the database assigns PK_UtilizadorAutorizaFalta when a
            ' new row is inserted.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_UtilizadorAutorizaFalta", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_UtilizadorAutorizaFalta", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Reading Schema builds it first if needed, then returns the shared BaseSchema.
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_UtilizadorAutorizaFalta As Integer
            Get
                ' The getter reads the column named in the schema, which is why both names here
                ' follow the table.
                Return GetColumnValue(Of Integer)("PK_UtilizadorAutorizaFalta")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_UtilizadorAutorizaFalta", value)
            End Set
        End Property
    End Class
End Namespace
