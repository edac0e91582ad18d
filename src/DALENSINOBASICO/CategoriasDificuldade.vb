Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the A_CategoriasDificuldades table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class CategoriasDificuldade
        Inherits ActiveRecord(Of CategoriasDificuldade)

        ''' <summary>
        ''' Order matters: the schema must exist before SetDefaults touches columns, and MarkNew
        ''' comes last to flag the record for insert on Save.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' keyID is matched against the PK_CategoriaDificuldade column.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            ' IsSchemaInitialized guards against building and registering a second table object.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("A_CategoriasDificuldades", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                ' The key column is PK_CategoriaDificuldade, singular, while the table name is
                ' plural; code that names the key must use this exact string.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_CategoriaDificuldade", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_CategoriasDificuldades", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property
    End Class
End Namespace
