Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the V_EstatutoAlunoMomentoRecuperadoVocacional table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class EstatutoAlunoMomentoRecuperadoVocacional
        Inherits ActiveRecord(Of EstatutoAlunoMomentoRecuperadoVocacional)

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
                Dim schema As New TableSchema.Table("V_EstatutoAlunoMomentoRecuperadoVocacional", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_EstatutoAlunoMomentoRecuperadoVocacional", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("V_EstatutoAlunoMomentoRecuperadoVocacional", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_EstatutoAlunoMomentoRecuperadoVocacional")> _
        Public Property Pk_EstatutoAlunoMomentoRecuperadoVocacional As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_EstatutoAlunoMomentoRecuperadoVocacional)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_EstatutoAlunoMomentoRecuperadoVocacional, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_EstatutoAlunoMomentoRecuperadoVocacional As String = "PK_EstatutoAlunoMomentoRecuperadoVocacional"
        End Structure
    End Class
End Namespace
