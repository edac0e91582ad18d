Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CA_PlanificacaoAnual table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class PlanificacaoAnual
        Inherits ActiveRecord(Of PlanificacaoAnual)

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
                Dim schema As New TableSchema.Table("CA_PlanificacaoAnual", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_PlanificacaoAnual", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_PlanificacaoAnual", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_PlanificacaoAnual")> _
        Public Property Pk_PlanificacaoAnual As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PlanificacaoAnual)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PlanificacaoAnual, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_PlanificacaoAnual As String = "PK_PlanificacaoAnual"
        End Structure
    End Class
End Namespace
