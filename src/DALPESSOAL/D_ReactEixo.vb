Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_ReactEixo table. It holds the key, the only column
    ''' that this project's code uses (written for D_ReactEixoCollection).
    ''' </summary>
    <Serializable()> _
    Public Class D_ReactEixo
        Inherits ActiveRecord(Of D_ReactEixo)

        ''' <summary>
        ''' The order is required: the schema first, then defaults taken from its columns, and last
        ''' MarkNew, so the next save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            ' Later calls stop here, so the D_ReactEixo schema is created and added to the
            ' provider only once.
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("D_ReactEixo", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The key is the single column, Int32 and auto-increment, and it identifies the row
            ' for updates and deletes.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_ReactEixo", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_ReactEixo", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Ensures the schema exists before BaseSchema is returned, even when no record has
                ' been constructed yet.
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_ReactEixo As Integer
            Get
                Return GetColumnValue(Of Integer)("PK_ReactEixo")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_ReactEixo", value)
            End Set
        End Property
    End Class
End Namespace
