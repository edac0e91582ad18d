Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ExportacaoIGEFE table. It holds the key, the only column
    ''' that this project's code uses (written for ExportacaoIGEFECollection).
    ''' </summary>
    <Serializable()> _
    Public Class ExportacaoIGEFE
        Inherits ActiveRecord(Of ExportacaoIGEFE)

        ''' <summary>
        ''' Three steps in this order: schema set-up, default column values, then MarkNew, which
        ''' makes a later save insert a new ExportacaoIGEFE row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            If IsSchemaInitialized Then Return
            ' The table is bound to the SubSonicProviderGalmelioPessoal provider. The same name is
            ' used again when the schema is registered, and both must name a configured provider.
            Dim schema As New TableSchema.Table("ExportacaoIGEFE", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' AutoIncrement means the key is filled in by the database, so its value comes from
            ' the insert rather than from the caller.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_ExportacaoIGEFE", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ExportacaoIGEFE", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_ExportacaoIGEFE As Integer
            Get
                Return GetColumnValue(Of Integer)("PK_ExportacaoIGEFE")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_ExportacaoIGEFE", value)
            End Set
        End Property
    End Class
End Namespace
