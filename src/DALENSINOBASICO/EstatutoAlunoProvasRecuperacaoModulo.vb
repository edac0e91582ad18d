Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_EstatutoAlunoProvasRecuperacaoModulo table;
    ''' it holds the columns that this project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class EstatutoAlunoProvasRecuperacaoModulo
        Inherits ActiveRecord(Of EstatutoAlunoProvasRecuperacaoModulo)

        ''' <summary>
        ''' Builds BaseSchema first so SetDefaults has columns to fill. MarkNew then makes the first
        ''' save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the M_EstatutoAlunoProvasRecuperacaoModulo row whose primary key matches keyID,
        ''' once the schema exists.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            ' The one-time guard: the definition is created and registered only while
            ' IsSchemaInitialized is false.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("M_EstatutoAlunoProvasRecuperacaoModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                ' Column 0: the identity Int32 key.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_EstatutoAlunoProvasRecuperacaoModulo", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                ' Column 1: nullable non-Unicode text exposed by the Modalidade property.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Modalidade", .DataType = DbType.AnsiString, .IsNullable = True})
                ' Column 2: nullable non-Unicode text exposed by the Avaliacao property.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "Avaliacao", .DataType = DbType.AnsiString, .IsNullable = True})
                BaseSchema = schema
                ' Registers this three-column definition with the provider under the table's name.
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_EstatutoAlunoProvasRecuperacaoModulo", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Triggers lazy schema construction, so the returned table is never an unbuilt
                ' BaseSchema.
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_EstatutoAlunoProvasRecuperacaoModulo")> _
        Public Property Pk_EstatutoAlunoProvasRecuperacaoModulo As Integer
            Get
                ' Reads the key through the name "PK_EstatutoAlunoProvasRecuperacaoModulo" held in
                ' Columns.
                Return GetColumnValue(Of Integer)(Columns.Pk_EstatutoAlunoProvasRecuperacaoModulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_EstatutoAlunoProvasRecuperacaoModulo, value)
            End Set
        End Property

        <XmlAttribute("Modalidade")> _
        Public Property Modalidade As String
            Get
                ' Returns Modalidade as a String, looked up by the column name from Columns.
                Return GetColumnValue(Of String)(Columns.Modalidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Modalidade, value)
            End Set
        End Property

        <XmlAttribute("Avaliacao")> _
        Public Property Avaliacao As String
            Get
                Return GetColumnValue(Of String)(Columns.Avaliacao)
            End Get
            Set(ByVal value As String)
                ' Stores the value under "Avaliacao" in the record's column store, to be persisted
                ' on save.
                SetColumnValue(Columns.Avaliacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Column names consumed by the properties. Each string must match the ColumnName used in
        ''' SetSQLProps for this table, including the exact case
        ''' "PK_EstatutoAlunoProvasRecuperacaoModulo".
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Shared Pk_EstatutoAlunoProvasRecuperacaoModulo As String = "PK_EstatutoAlunoProvasRecuperacaoModulo"
            Shared Modalidade As String = "Modalidade"
            Shared Avaliacao As String = "Avaliacao"
        End Structure
    End Class
End Namespace
