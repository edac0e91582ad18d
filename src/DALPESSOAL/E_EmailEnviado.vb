Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the E_EmailEnviado table. It holds the key, the only column
    ''' that this project's code uses (written for E_EmailEnviadoCollection).
    ''' </summary>
    <Serializable()> _
    Public Class E_EmailEnviado
        Inherits ActiveRecord(Of E_EmailEnviado)

        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Builds the E_EmailEnviado table description and stores it in BaseSchema, then registers
        ''' it with the provider under the same table name. Both the constructor and Schema call it.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("E_EmailEnviado", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_EmailEnviado", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("E_EmailEnviado", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Calling SetSQLProps here makes Schema usable before any E_EmailEnviado has been
                ' constructed. After the first call it returns without doing any work.
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_EmailEnviado As Integer
            Get
                ' Reads the column by the exact name given in SetSQLProps, PK_EmailEnviado with an
                ' upper-case PK. A different spelling would not name that column.
                Return GetColumnValue(Of Integer)("PK_EmailEnviado")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_EmailEnviado", value)
            End Set
        End Property
    End Class
End Namespace
