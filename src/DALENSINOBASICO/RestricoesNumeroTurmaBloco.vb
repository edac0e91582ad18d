Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the B_RestricoesNumeroTurmaBloco table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class RestricoesNumeroTurmaBloco
        Inherits ActiveRecord(Of RestricoesNumeroTurmaBloco)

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
                Dim schema As New TableSchema.Table("B_RestricoesNumeroTurmaBloco", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_RestricoesNumeroTurmaBloco", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_RestricoesNumeroTurmaBloco", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_RestricoesNumeroTurmaBloco")> _
        Public Property Pk_RestricoesNumeroTurmaBloco As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RestricoesNumeroTurmaBloco)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RestricoesNumeroTurmaBloco, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_RestricoesNumeroTurmaBloco As String = "PK_RestricoesNumeroTurmaBloco"
        End Structure
    End Class
End Namespace
