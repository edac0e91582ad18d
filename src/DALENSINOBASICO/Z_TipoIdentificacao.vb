Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the Z_TipoIdentificacao table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class Z_TipoIdentificacao
        Inherits ActiveRecord(Of Z_TipoIdentificacao)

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
                Dim schema As New TableSchema.Table("Z_TipoIdentificacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_TipoIdentificacao", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("Z_TipoIdentificacao", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_TipoIdentificacao")> _
        Public Property Pk_TipoIdentificacao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TipoIdentificacao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TipoIdentificacao, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_TipoIdentificacao As String = "PK_TipoIdentificacao"
        End Structure
    End Class
End Namespace
