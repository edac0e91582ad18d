Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CA_MatriculaFaltaDiaria table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class MatriculaFaltaDiarium
        Inherits ActiveRecord(Of MatriculaFaltaDiarium)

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
                Dim schema As New TableSchema.Table("CA_MatriculaFaltaDiaria", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_MatriculaFaltaDiaria", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_MatriculaFaltaDiaria", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_MatriculaFaltaDiaria")> _
        Public Property Pk_MatriculaFaltaDiaria As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaFaltaDiaria)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MatriculaFaltaDiaria, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_MatriculaFaltaDiaria As String = "PK_MatriculaFaltaDiaria"
        End Structure
    End Class
End Namespace
