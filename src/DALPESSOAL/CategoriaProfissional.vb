' Maps the dbo table CategoriaProfissional onto a SubSonic active record and list: an
' auto-increment integer key, a code of up to 5 characters and a designation of up to 255, both
' non-Unicode text. The record type builds its column schema once, registers it with the provider,
' and reads and writes values by the database column names in Columns. Rows are created or changed
' through the record's own Save. CategoriaProfissionalCollection.Filter prunes a loaded list in
' memory, keeping only records that equal every Equals condition.
#Region " Namespaces Usados "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.HttpContext
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
#End Region
Namespace LorroTix.DALPESSOAL
#Region " Classe Collection "


''' <summary>
''' Representa uma colecçao de objetos da Classe CategoriaProfissional
''' </summary>
<Serializable()> _
Public Class CategoriaProfissionalCollection
    Inherits ActiveList(Of CategoriaProfissional, CategoriaProfissionalCollection)


    ''' <summary>
    ''' Implementação do método <c>Filter</c> como parte da interface <c>IActiveList</c>
    ''' </summary>
    Public Function Filter() As CategoriaProfissionalCollection
        ' Iterates from the end so removing the current record leaves earlier, still unchecked
        ' indexes unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim rec As CategoriaProfissional = Me(i)
            For Each col As Where In wheres
                Dim removeRec As Boolean = False
                ' The lookup ignores case, so "PK_CategoriaProfissional" from Columns finds the
                ' property Pk_CategoriaProfissional.
                Dim pi As Reflection.PropertyInfo = rec.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(rec, Nothing)
                    ' Comparisons other than Equals are not evaluated and never cause removal.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Equality includes type: a condition Codigo = "AB1" keeps records
                            ' with exactly "AB1", and an Integer condition on
                            ' Pk_CategoriaProfissional must be an Integer, not a Long.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                removeRec = True
                            End If
                    End Select
                End If
                ' The record is removed on its first failed condition, and Exit For skips the
                ' rest.
                If removeRec Then
                    Remove(rec)
                    Exit For
                End If
            Next
        Next
        ' The pruned list is this same instance; with no conditions it comes back unchanged.
        Return Me
    End Function
End Class

#End Region
#Region " Classe Record "


''' <summary>
''' Representa um objeto da Classe CategoriaProfissional
''' </summary>
<Serializable()> _
Public Class CategoriaProfissional
    Inherits ActiveRecord(Of CategoriaProfissional)

#Region ".ctors e Overloads"

    ''' <summary>
    ''' Schema first, since defaults and saving use the column list; then defaults; then MarkNew so
    ''' Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' When False no defaults are applied at all; when True ForceDefaults supplies them. The record
    ''' is new in both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads by PK_CategoriaProfissional.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Takes a database column name, for example Columns.Codigo, and its value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub


    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema Acessor"
    ''' <summary>
    ''' Creating a query or reading a column accessor goes through here, so the schema exists even
    ''' if no record was ever constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Skipped once the schema is initialized, so the provider receives the table only once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("CategoriaProfissional", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_CategoriaProfissional As New TableSchema.TableColumn(schema)
            colvarPk_CategoriaProfissional.ColumnName = "PK_CategoriaProfissional"
            colvarPk_CategoriaProfissional.DataType = DbType.Int32
            colvarPk_CategoriaProfissional.MaxLength = 0
            colvarPk_CategoriaProfissional.AutoIncrement = True
            colvarPk_CategoriaProfissional.IsNullable = False
            colvarPk_CategoriaProfissional.IsPrimaryKey = True
            colvarPk_CategoriaProfissional.IsForeignKey = False
            colvarPk_CategoriaProfissional.IsReadOnly = False
            schema.Columns.Add(colvarPk_CategoriaProfissional)

            Dim colvarCodigo As New TableSchema.TableColumn(schema)
            colvarCodigo.ColumnName = "Codigo"
            colvarCodigo.DataType = DbType.AnsiString
            ' Codigo is limited to 5 characters.
            colvarCodigo.MaxLength = 5
            colvarCodigo.AutoIncrement = False
            colvarCodigo.IsNullable = True
            colvarCodigo.IsPrimaryKey = False
            colvarCodigo.IsForeignKey = False
            colvarCodigo.IsReadOnly = False
            schema.Columns.Add(colvarCodigo)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 255
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            ' Column indexes follow the Add order: key 0, Codigo 1, Designacao 2.
            BaseSchema = schema
            'add this schema to the provider
            '(so we can query it by the table name)
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("CategoriaProfissional", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Builds a query for this table, creating the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Propriedades de CategoriaProfissional"

    ''' <summary>
    ''' The XML attribute carries the property name; the value is kept under
    ''' "PK_CategoriaProfissional".
    ''' </summary>
    <XmlAttribute("Pk_CategoriaProfissional")> _
        Public Property Pk_CategoriaProfissional() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_CategoriaProfissional)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_CategoriaProfissional, value)
        End Set
    End Property


    <XmlAttribute("Codigo")> _
    Public Overloads Property Codigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Codigo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Codigo, value)
        End Set
    End Property


    <XmlAttribute("Designacao")> _
    Public Overloads Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

#End Region

#Region "Acessar Columns"
    ''' <summary>
    ''' Index-based, so reordering GetTableSchema's Add calls shifts what these return.
    ''' </summary>
    Public Shared ReadOnly Property Pk_CategoriaProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

#End Region

#Region "Propriedades e Enumerador Colunas"
    ''' <summary>
    ''' x exists only to give the structure an instance field. The shared strings are the names
    ''' passed to GetColumnValue and SetColumnValue.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_CategoriaProfissional As String = "PK_CategoriaProfissional"
        Public Shared Codigo As String = "Codigo"
        Public Shared Designacao As String = "Designacao"
    End Structure
#End Region

End Class
#End Region

End Namespace
