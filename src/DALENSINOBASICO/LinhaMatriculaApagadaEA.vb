Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_LinhaMatriculaApagadaEA table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class LinhaMatriculaApagadaEA
        Inherits ActiveRecord(Of LinhaMatriculaApagadaEA)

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
                Dim schema As New TableSchema.Table("M_LinhaMatriculaApagadaEA", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_LinhaMatriculaApagadaAE", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_LinhaMatriculaApagadaEA", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_LinhaMatriculaApagadaAE")> _
        Public Property Pk_LinhaMatriculaApagadaAE As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatriculaApagadaAE)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LinhaMatriculaApagadaAE, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_LinhaMatriculaApagadaAE As String = "PK_LinhaMatriculaApagadaAE"
        End Structure
    End Class
End Namespace
