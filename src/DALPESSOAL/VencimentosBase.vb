Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the VencimentosBase table. It holds the key, the only column
    ''' that this project's code uses (written for VencimentosBaseCollection).
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosBase
        Inherits ActiveRecord(Of VencimentosBase)

        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Describes VencimentosBase with its key column, keeps the description in BaseSchema and
        ''' registers it with the provider, doing so only on the first call.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("VencimentosBase", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The table name is plural but the key column is singular, PK_VencimentoBase. It is an
            ' Int32 the database assigns on insert.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_VencimentoBase", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosBase", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_VencimentoBase As Integer
            Get
                ' Reads PK_VencimentoBase, the singular column name from SetSQLProps, not a name
                ' built from the table name.
                Return GetColumnValue(Of Integer)("PK_VencimentoBase")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_VencimentoBase", value)
            End Set
        End Property
    End Class
End Namespace
