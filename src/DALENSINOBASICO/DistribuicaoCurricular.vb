Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the C_DistribuicaoCurricular table;
    ''' it holds the columns that this project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class DistribuicaoCurricular
        Inherits ActiveRecord(Of DistribuicaoCurricular)

        ''' <summary>
        ''' Order matters: SetSQLProps ensures BaseSchema exists, SetDefaults fills the columns from
        ''' it, and MarkNew makes a later save insert a new row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Builds the schema if needed, then loads the C_DistribuicaoCurricular row whose key
        ''' equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            ' Runs its body once per type. After BaseSchema is set, IsSchemaInitialized turns true
            ' and later calls skip it.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("C_DistribuicaoCurricular", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                ' Index 0 of the column list.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_DistribuicaoCurricular", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                ' Index 1 of the column list, which is the position Fk_MatrizCurricularColumn
                ' relies on. The column is declared nullable, while the property exposes it as
                ' Integer.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "FK_MatrizCurricular", .DataType = DbType.Int32, .IsNullable = True})
                BaseSchema = schema
                ' Makes the table definition available to the provider under its table name.
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_DistribuicaoCurricular", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_DistribuicaoCurricular")> _
        Public Property Pk_DistribuicaoCurricular As Integer
            Get
                ' Reads the key by the column name "PK_DistribuicaoCurricular" held in Columns.
                Return GetColumnValue(Of Integer)(Columns.Pk_DistribuicaoCurricular)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DistribuicaoCurricular, value)
            End Set
        End Property

        <XmlAttribute("Fk_MatrizCurricular")> _
        Public Property Fk_MatrizCurricular As Integer
            Get
                ' Converts the stored FK_MatrizCurricular value to Integer through GetColumnValue,
                ' using the name from Columns.
                Return GetColumnValue(Of Integer)(Columns.Fk_MatrizCurricular)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_MatrizCurricular, value)
            End Set
        End Property

        ''' <summary>
        ''' Column-name strings shared by the properties. Each must equal a ColumnName added in
        ''' SetSQLProps, or the lookups will not match.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Shared Pk_DistribuicaoCurricular As String = "PK_DistribuicaoCurricular"
            Shared Fk_MatrizCurricular As String = "FK_MatrizCurricular"
        End Structure

        Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
            Get
                ' Example: the key is added first (index 0) and FK_MatrizCurricular second, so
                ' Columns(1) is the foreign key column. Inserting a column before it in
                ' SetSQLProps would shift this.
                Return Schema.Columns(1)
            End Get
        End Property
    End Class
End Namespace
