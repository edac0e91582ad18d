Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the A_CategoriasDificuldades table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class CategoriasDificuldade
        Inherits ActiveRecord(Of CategoriasDificuldade)

        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("A_CategoriasDificuldades", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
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

        <XmlAttribute("Pk_CategoriaDificuldade")> _
        Public Property Pk_CategoriaDificuldade As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CategoriaDificuldade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CategoriaDificuldade, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_CategoriaDificuldade As String = "PK_CategoriaDificuldade"
        End Structure
    End Class
End Namespace
