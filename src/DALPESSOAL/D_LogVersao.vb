Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_LogVersao table. It holds the key, the only column
    ''' that this project's code uses (written for D_LogVersaoCollection).
    ''' </summary>
    <Serializable()> _
    Public Class D_LogVersao
        Inherits ActiveRecord(Of D_LogVersao)

        ''' <summary>
        ''' The record is marked new after its schema and defaults are in place, so a save inserts
        ''' it rather than updating an existing row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            ' Guards against defining and registering the table twice, because every constructor
            ' and Schema read calls this method.
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("D_LogVersao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' Because the key is auto-increment, its value is assigned by the database on insert,
            ' not set from this class.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_LogVersao", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_LogVersao", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The schema is built here on demand, so reading it needs no instance of
                ' D_LogVersao.
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_LogVersao As Integer
            Get
                Return GetColumnValue(Of Integer)("PK_LogVersao")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_LogVersao", value)
            End Set
        End Property
    End Class
End Namespace
