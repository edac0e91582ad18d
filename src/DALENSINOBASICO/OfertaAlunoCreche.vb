Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CA_OfertaAlunoCreche table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class OfertaAlunoCreche
        Inherits ActiveRecord(Of OfertaAlunoCreche)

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
                Dim schema As New TableSchema.Table("CA_OfertaAlunoCreche", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_OfertaAlunoCreche", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_OfertaAlunoCreche", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_OfertaAlunoCreche")> _
        Public Property Pk_OfertaAlunoCreche As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_OfertaAlunoCreche)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_OfertaAlunoCreche, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_OfertaAlunoCreche As String = "PK_OfertaAlunoCreche"
        End Structure
    End Class
End Namespace
