Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the TabelaIRSVersao table. It holds the key, the only column
    ''' that this project's code uses (written for TabelaIRSVersaoCollection).
    ''' </summary>
    <Serializable()> _
    Public Class TabelaIRSVersao
        Inherits ActiveRecord(Of TabelaIRSVersao)

        ''' <summary>
        ''' Builds the schema if needed, applies defaults, then marks the record new so saving it
        ''' inserts a TabelaIRSVersao row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            ' After the first call the schema is already initialized and this returns, so the
            ' provider receives the table only once.
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("TabelaIRSVersao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The key is an Int32 generated by the database on insert. The column name here must
            ' match the one used by Pk_TabelaIRSVersao below.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_TabelaIRSVersao", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("TabelaIRSVersao", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_TabelaIRSVersao As Integer
            Get
                Return GetColumnValue(Of Integer)("PK_TabelaIRSVersao")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_TabelaIRSVersao", value)
            End Set
        End Property
    End Class
End Namespace
