Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the PessoalPenhora table. It holds the key, the only column
    ''' that this project's code uses (written for PessoalPenhoraCollection).
    ''' </summary>
    <Serializable()> _
    Public Class PessoalPenhora
        Inherits ActiveRecord(Of PessoalPenhora)

        ''' <summary>
        ''' The order is fixed: the schema must exist before defaults are applied, and MarkNew comes
        ''' last so a save inserts the PessoalPenhora row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            ' Returns once the schema has been built, so repeated constructions and Schema reads
            ' do not add the table to the provider again.
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("PessoalPenhora", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The key is auto-incremented by the database, so a new record gets its
            ' PK_PessoalPenhora value only when the row is inserted.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_PessoalPenhora", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalPenhora", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_PessoalPenhora As Integer
            Get
                Return GetColumnValue(Of Integer)("PK_PessoalPenhora")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_PessoalPenhora", value)
            End Set
        End Property
    End Class
End Namespace
