' Maps one row of the LE_LeiteEscolarRelatorioMensal table to an object through SubSonic's
' ActiveRecord base. Every constructor first calls SetSQLProps, which builds the table schema on
' first use and registers it with the "SubSonicProviderGallerex" provider; the constructors then
' apply defaults and either mark the record new or load it by key or by column value. The typed
' properties read and write the record through GetColumnValue and SetColumnValue, keyed by the
' name strings in the Columns structure. The shared Insert and Update helpers fill a fresh
' instance and save it under the current user's name. The shared column accessors return schema
' columns by position, so they depend on the order in which GetTableSchema adds them.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
'''<summary>
''' ActiveRecord class for the LE_LeiteEscolarRelatorioMensal table
''' </summary>
<Serializable()> _
Public Class LeiteEscolarRelatorioMensal
Inherits ActiveRecord(Of LeiteEscolarRelatorioMensal)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema before SetDefaults and MarkNew run, because both need the column
    ''' definitions; MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults: with True it runs
    ''' ForceDefaults, and with False no defaults routine runs at all before the record is marked
    ''' new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    ''' <summary>
    ''' Wraps SetDefaults so the parameterless, key and column-value constructors share one call.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key after defaults are set. MarkNew is not called here, so
    ''' whether the record counts as new is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column; columnName should be one of the Columns structure strings so
    ''' it matches a schema ColumnName.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor and by Schema. It only delegates to GetTableSchema, whose
    ''' IsSchemaInitialized guard turns repeat calls into a check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing. This lets shared members such as
    ''' CreateQuery and the column accessors work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table definition only while IsSchemaInitialized is false. The provider name
    ''' passed to DataService.GetInstance must match the one used for AddSchema at the end, or
    ''' queries would go to a provider that never received this schema.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("LE_LeiteEscolarRelatorioMensal", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The order of the Columns.Add calls below fixes each column's index, 0 through 15.
            ' The shared column accessors later in this class read those indices.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_LeiteEscolarRelatorioMensal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The key is an identity column (AutoIncrement), so Insert never assigns it; the
            ' database supplies the value on save.
            colvarPk_LeiteEscolarRelatorioMensal.ColumnName = "Pk_LeiteEscolarRelatorioMensal"
            colvarPk_LeiteEscolarRelatorioMensal.DataType = DbType.Int32
            colvarPk_LeiteEscolarRelatorioMensal.MaxLength = 0
            colvarPk_LeiteEscolarRelatorioMensal.AutoIncrement = True
            colvarPk_LeiteEscolarRelatorioMensal.IsNullable = False
            colvarPk_LeiteEscolarRelatorioMensal.IsPrimaryKey = True
            colvarPk_LeiteEscolarRelatorioMensal.IsForeignKey = False
            colvarPk_LeiteEscolarRelatorioMensal.IsReadOnly = False
            schema.Columns.Add(colvarPk_LeiteEscolarRelatorioMensal)

            ' Holds up to 50 ANSI characters and may not be null; NumeroGuiaRemessa and Lote share
            ' this shape.
            Dim colvarNumeroGuiaRemessa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroGuiaRemessa.ColumnName = "NumeroGuiaRemessa"
            colvarNumeroGuiaRemessa.DataType = DbType.AnsiString
            colvarNumeroGuiaRemessa.MaxLength = 50
            colvarNumeroGuiaRemessa.AutoIncrement = False
            colvarNumeroGuiaRemessa.IsNullable = False
            colvarNumeroGuiaRemessa.IsPrimaryKey = False
            colvarNumeroGuiaRemessa.IsForeignKey = False
            colvarNumeroGuiaRemessa.IsReadOnly = False
            schema.Columns.Add(colvarNumeroGuiaRemessa)

            Dim colvarLote As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLote.ColumnName = "Lote"
            colvarLote.DataType = DbType.AnsiString
            colvarLote.MaxLength = 50
            colvarLote.AutoIncrement = False
            colvarLote.IsNullable = False
            colvarLote.IsPrimaryKey = False
            colvarLote.IsForeignKey = False
            colvarLote.IsReadOnly = False
            schema.Columns.Add(colvarLote)

            Dim colvarDataValidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataValidade.ColumnName = "DataValidade"
            colvarDataValidade.DataType = DbType.DateTime
            colvarDataValidade.MaxLength = 0
            colvarDataValidade.AutoIncrement = False
            colvarDataValidade.IsNullable = False
            colvarDataValidade.IsPrimaryKey = False
            colvarDataValidade.IsForeignKey = False
            colvarDataValidade.IsReadOnly = False
            schema.Columns.Add(colvarDataValidade)

            ' LeiteRecebido, LeiteAdulterado, LeiteAdulteradoReposto and SobraMesAnterior are
            ' non-null integers whose DefaultSetting holds the SQL Server default text "((0))".
            Dim colvarLeiteRecebido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLeiteRecebido.ColumnName = "LeiteRecebido"
            colvarLeiteRecebido.DataType = DbType.Int32
            colvarLeiteRecebido.MaxLength = 0
            colvarLeiteRecebido.AutoIncrement = False
            colvarLeiteRecebido.IsNullable = False
            colvarLeiteRecebido.IsPrimaryKey = False
            colvarLeiteRecebido.IsForeignKey = False
            colvarLeiteRecebido.IsReadOnly = False
            colvarLeiteRecebido.DefaultSetting = "((0))"
            schema.Columns.Add(colvarLeiteRecebido)

            Dim colvarLeiteAdulterado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLeiteAdulterado.ColumnName = "LeiteAdulterado"
            colvarLeiteAdulterado.DataType = DbType.Int32
            colvarLeiteAdulterado.MaxLength = 0
            colvarLeiteAdulterado.AutoIncrement = False
            colvarLeiteAdulterado.IsNullable = False
            colvarLeiteAdulterado.IsPrimaryKey = False
            colvarLeiteAdulterado.IsForeignKey = False
            colvarLeiteAdulterado.IsReadOnly = False
            colvarLeiteAdulterado.DefaultSetting = "((0))"
            schema.Columns.Add(colvarLeiteAdulterado)

            Dim colvarLeiteAdulteradoReposto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLeiteAdulteradoReposto.ColumnName = "LeiteAdulteradoReposto"
            colvarLeiteAdulteradoReposto.DataType = DbType.Int32
            colvarLeiteAdulteradoReposto.MaxLength = 0
            colvarLeiteAdulteradoReposto.AutoIncrement = False
            colvarLeiteAdulteradoReposto.IsNullable = False
            colvarLeiteAdulteradoReposto.IsPrimaryKey = False
            colvarLeiteAdulteradoReposto.IsForeignKey = False
            colvarLeiteAdulteradoReposto.IsReadOnly = False
            colvarLeiteAdulteradoReposto.DefaultSetting = "((0))"
            schema.Columns.Add(colvarLeiteAdulteradoReposto)

            ' The schema does not mark this column as a foreign key, so no relation is declared
            ' for it here; it is just a non-null integer.
            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Escola.ColumnName = "Fk_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = False
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            schema.Columns.Add(colvarFk_Escola)

            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = False
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarSobraMesAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSobraMesAnterior.ColumnName = "SobraMesAnterior"
            colvarSobraMesAnterior.DataType = DbType.Int32
            colvarSobraMesAnterior.MaxLength = 0
            colvarSobraMesAnterior.AutoIncrement = False
            colvarSobraMesAnterior.IsNullable = False
            colvarSobraMesAnterior.IsPrimaryKey = False
            colvarSobraMesAnterior.IsForeignKey = False
            colvarSobraMesAnterior.IsReadOnly = False
            colvarSobraMesAnterior.DefaultSetting = "((0))"
            schema.Columns.Add(colvarSobraMesAnterior)

            ' CreatedOn and ModifiedOn carry the SQL Server default "(getdate())". Insert still
            ' passes explicit values for both.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarModifiedOn)

            ' CreatedBy and ModifiedBy are the only nullable text columns, each up to 255 ANSI
            ' characters.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' The two ...ParaImpressao integers are the only nullable numeric columns. Their
            ' properties turn null into 0 and expose a separate HasValue flag.
            Dim colvarNumeroDeAlunosMatriculadosParaImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroDeAlunosMatriculadosParaImpressao.ColumnName = "NumeroDeAlunosMatriculadosParaImpressao"
            colvarNumeroDeAlunosMatriculadosParaImpressao.DataType = DbType.Int32
            colvarNumeroDeAlunosMatriculadosParaImpressao.MaxLength = 0
            colvarNumeroDeAlunosMatriculadosParaImpressao.AutoIncrement = False
            colvarNumeroDeAlunosMatriculadosParaImpressao.IsNullable = True
            colvarNumeroDeAlunosMatriculadosParaImpressao.IsPrimaryKey = False
            colvarNumeroDeAlunosMatriculadosParaImpressao.IsForeignKey = False
            colvarNumeroDeAlunosMatriculadosParaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarNumeroDeAlunosMatriculadosParaImpressao)

            Dim colvarNumeroDeAlunosBeneficiadosParaImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroDeAlunosBeneficiadosParaImpressao.ColumnName = "NumeroDeAlunosBeneficiadosParaImpressao"
            colvarNumeroDeAlunosBeneficiadosParaImpressao.DataType = DbType.Int32
            colvarNumeroDeAlunosBeneficiadosParaImpressao.MaxLength = 0
            colvarNumeroDeAlunosBeneficiadosParaImpressao.AutoIncrement = False
            colvarNumeroDeAlunosBeneficiadosParaImpressao.IsNullable = True
            colvarNumeroDeAlunosBeneficiadosParaImpressao.IsPrimaryKey = False
            colvarNumeroDeAlunosBeneficiadosParaImpressao.IsForeignKey = False
            colvarNumeroDeAlunosBeneficiadosParaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarNumeroDeAlunosBeneficiadosParaImpressao)

            ' BaseSchema is assigned inside the guard, so later Schema reads return this same
            ' table object.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("LE_LeiteEscolarRelatorioMensal", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Reading Schema here builds the table definition if needed, so a query can be created before
    ''' any record exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Each property below passes a Columns structure string to GetColumnValue or SetColumnValue.
    ''' Renaming a string without changing the schema's ColumnName would break that property.
    ''' </summary>
    <XmlAttribute("Pk_LeiteEscolarRelatorioMensal")> _
    Public Property Pk_LeiteEscolarRelatorioMensal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LeiteEscolarRelatorioMensal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LeiteEscolarRelatorioMensal, value)
        End Set
    End Property

    <XmlAttribute("NumeroGuiaRemessa")> _
    Public Property NumeroGuiaRemessa() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroGuiaRemessa)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroGuiaRemessa, value)
        End Set
    End Property

    <XmlAttribute("Lote")> _
    Public Property Lote() As String
        Get
            Return GetColumnValue(Of String)(Columns.Lote)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Lote, value)
        End Set
    End Property

    ''' <summary>
    ''' DataValidade is a non-null DateTime, read and written without any null handling.
    ''' </summary>
    <XmlAttribute("DataValidade")> _
    Public Property DataValidade() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.DataValidade)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataValidade, value)
        End Set
    End Property

    <XmlAttribute("LeiteRecebido")> _
    Public Property LeiteRecebido() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.LeiteRecebido)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.LeiteRecebido, value)
        End Set
    End Property

    <XmlAttribute("LeiteAdulterado")> _
    Public Property LeiteAdulterado() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.LeiteAdulterado)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.LeiteAdulterado, value)
        End Set
    End Property

    <XmlAttribute("LeiteAdulteradoReposto")> _
    Public Property LeiteAdulteradoReposto() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.LeiteAdulteradoReposto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.LeiteAdulteradoReposto, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Escola)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.Data)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    ''' <summary>
    ''' SobraMesAnterior is a plain non-null integer, like the other Leite... counts.
    ''' </summary>
    <XmlAttribute("SobraMesAnterior")> _
    Public Property SobraMesAnterior() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.SobraMesAnterior)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.SobraMesAnterior, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null and zero look the same through this property; callers that must tell them apart read
    ''' NumeroDeAlunosMatriculadosParaImpressaoHasValue.
    ''' </summary>
    <XmlAttribute("NumeroDeAlunosMatriculadosParaImpressao")> _
    Public Property NumeroDeAlunosMatriculadosParaImpressao() As Integer
        Get
            ' The column is read as Nullable(Of Integer) because a plain Integer cannot carry the
            ' database null.
            Dim currentValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.NumeroDeAlunosMatriculadosParaImpressao)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal Value As Integer)
            ' Assigning any integer, including 0, stores a real value, so the HasValue flag reads
            ' True afterwards.
            SetColumnValue(Columns.NumeroDeAlunosMatriculadosParaImpressao, Value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML serialization; it reports whether the column holds a
    ''' value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroDeAlunosMatriculadosParaImpressaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of [Nullable](Of Integer))(Columns.NumeroDeAlunosMatriculadosParaImpressao).HasValue, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Setting False stores Nothing, making the column null. Setting True writes 0 only
            ' when the column is null: a stored 25 stays 25, while null becomes 0.
            Dim currentValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.NumeroDeAlunosMatriculadosParaImpressao)
            If Not Value Then
                SetColumnValue(Columns.NumeroDeAlunosMatriculadosParaImpressao, Nothing)
            ElseIf Value And (Not currentValue.HasValue) Then
                SetColumnValue(Columns.NumeroDeAlunosMatriculadosParaImpressao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NumeroDeAlunosBeneficiadosParaImpressao")> _
    Public Property NumeroDeAlunosBeneficiadosParaImpressao() As Integer
        Get
            ' Returns 0 for a null column, in the same way as the Matriculados property.
            Dim currentValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.NumeroDeAlunosBeneficiadosParaImpressao)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.NumeroDeAlunosBeneficiadosParaImpressao, Value)
        End Set
    End Property

    ''' <summary>
    ''' A companion flag that follows the same rules as
    ''' NumeroDeAlunosMatriculadosParaImpressaoHasValue, applied to the Beneficiados column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroDeAlunosBeneficiadosParaImpressaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of [Nullable](Of Integer))(Columns.NumeroDeAlunosBeneficiadosParaImpressao).HasValue, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' False clears the column to null. True fills in 0 only if no value is stored yet, so
            ' an existing count is kept.
            Dim currentValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.NumeroDeAlunosBeneficiadosParaImpressao)
            If Not Value Then
                SetColumnValue(Columns.NumeroDeAlunosBeneficiadosParaImpressao, Nothing)
            ElseIf Value And (Not currentValue.HasValue) Then
                SetColumnValue(Columns.NumeroDeAlunosBeneficiadosParaImpressao, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates and saves a new row from the arguments, excluding the key, which the database
    ''' assigns. Both nullable ...ParaImpressao columns take Integer parameters here, so a row
    ''' inserted this way never stores null in them.
    ''' </summary>
    Public Shared Sub Insert( _
     ByVal varNumeroGuiaRemessa As String, _
     ByVal varLote As String, _
     ByVal varDataValidade As DateTime, _
     ByVal varLeiteRecebido As Integer, _
     ByVal varLeiteAdulterado As Integer, _
     ByVal varLeiteAdulteradoReposto As Integer, _
     ByVal varFk_Escola As Integer, _
     ByVal varData As DateTime, _
     ByVal varSobraMesAnterior As Integer, _
     ByVal varCreatedOn As DateTime, _
     ByVal varModifiedOn As DateTime, _
     ByVal varCreatedBy As String, _
     ByVal varModifiedBy As String, _
     ByVal varNumeroDeAlunosMatriculadosParaImpressao As Integer, _
     ByVal varNumeroDeAlunosBeneficiadosParaImpressao As Integer)

        ' The parameterless constructor runs SetDefaults and MarkNew, so the Save below inserts
        ' rather than updates.
        Dim item As New LeiteEscolarRelatorioMensal()

        item.NumeroGuiaRemessa = varNumeroGuiaRemessa
        item.Lote = varLote
        item.DataValidade = varDataValidade
        item.LeiteRecebido = varLeiteRecebido
        item.LeiteAdulterado = varLeiteAdulterado
        item.LeiteAdulteradoReposto = varLeiteAdulteradoReposto
        item.Fk_Escola = varFk_Escola
        item.Data = varData
        item.SobraMesAnterior = varSobraMesAnterior
        item.CreatedOn = varCreatedOn
        item.ModifiedOn = varModifiedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedBy = varModifiedBy
        item.NumeroDeAlunosMatriculadosParaImpressao = varNumeroDeAlunosMatriculadosParaImpressao
        item.NumeroDeAlunosBeneficiadosParaImpressao = varNumeroDeAlunosBeneficiadosParaImpressao

        ' The name passed to Save comes from the web request's user when an HttpContext exists,
        ' and from the thread's principal otherwise.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub


    ''' <summary>
    ''' Saves a row identified by varPk_LeiteEscolarRelatorioMensal. All other columns are assigned
    ''' from the arguments; nothing is read from the existing row first. CreatedOn and CreatedBy
    ''' therefore take whatever the caller passes.
    ''' </summary>
    Public Shared Sub Update( _
     ByVal varPk_LeiteEscolarRelatorioMensal As Integer, _
     ByVal varNumeroGuiaRemessa As String, _
     ByVal varLote As String, _
     ByVal varDataValidade As DateTime, _
     ByVal varLeiteRecebido As Integer, _
     ByVal varLeiteAdulterado As Integer, _
     ByVal varLeiteAdulteradoReposto As Integer, _
     ByVal varFk_Escola As Integer, _
     ByVal varData As DateTime, _
     ByVal varSobraMesAnterior As Integer, _
     ByVal varCreatedOn As DateTime, _
     ByVal varModifiedOn As DateTime, _
     ByVal varCreatedBy As String, _
     ByVal varModifiedBy As String, _
     ByVal varNumeroDeAlunosMatriculadosParaImpressao As Integer, _
     ByVal varNumeroDeAlunosBeneficiadosParaImpressao As Integer)

        ' A fresh instance is used rather than loading the stored row; the key and IsNew below
        ' make Save target the existing record.
        Dim item As New LeiteEscolarRelatorioMensal()

        item.Pk_LeiteEscolarRelatorioMensal = varPk_LeiteEscolarRelatorioMensal
        item.NumeroGuiaRemessa = varNumeroGuiaRemessa
        item.Lote = varLote
        item.DataValidade = varDataValidade
        item.LeiteRecebido = varLeiteRecebido
        item.LeiteAdulterado = varLeiteAdulterado
        item.LeiteAdulteradoReposto = varLeiteAdulteradoReposto
        item.Fk_Escola = varFk_Escola
        item.Data = varData
        item.SobraMesAnterior = varSobraMesAnterior
        item.CreatedOn = varCreatedOn
        item.ModifiedOn = varModifiedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedBy = varModifiedBy
        item.NumeroDeAlunosMatriculadosParaImpressao = varNumeroDeAlunosMatriculadosParaImpressao
        item.NumeroDeAlunosBeneficiadosParaImpressao = varNumeroDeAlunosBeneficiadosParaImpressao
        ' The constructor called MarkNew, so without this line Save would attempt an insert
        ' instead of an update of the given key.
        item.IsNew = False


        ' The user name is chosen the same way as in Insert: from the web request's user when
        ' present, otherwise from the thread's principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor returns the column at a fixed index in Schema.Columns. Index 0 here is the key
    ''' because it was added first in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LeiteEscolarRelatorioMensalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroGuiaRemessaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property LoteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DataValidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property LeiteRecebidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property LeiteAdulteradoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property LeiteAdulteradoRepostoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Index 9 is SobraMesAnterior only while GetTableSchema adds it tenth.
    ''' </summary>
    Public Shared ReadOnly Property SobraMesAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Indices 14 and 15 are the two nullable ...ParaImpressao columns, the last two added.
    ''' </summary>
    Public Shared ReadOnly Property NumeroDeAlunosMatriculadosParaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDeAlunosBeneficiadosParaImpressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property


    ''' <summary>
    ''' The shared strings name each column for the properties above and for LoadByParam callers,
    ''' and each must equal the ColumnName set in GetTableSchema. x is the instance field a Visual
    ''' Basic Structure requires to compile.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_LeiteEscolarRelatorioMensal As String = "Pk_LeiteEscolarRelatorioMensal"
        Public Shared NumeroGuiaRemessa As String = "NumeroGuiaRemessa"
        Public Shared Lote As String = "Lote"
        Public Shared DataValidade As String = "DataValidade"
        Public Shared LeiteRecebido As String = "LeiteRecebido"
        Public Shared LeiteAdulterado As String = "LeiteAdulterado"
        Public Shared LeiteAdulteradoReposto As String = "LeiteAdulteradoReposto"
        Public Shared Fk_Escola As String = "Fk_Escola"
        Public Shared Data As String = "Data"
        Public Shared SobraMesAnterior As String = "SobraMesAnterior"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared NumeroDeAlunosMatriculadosParaImpressao As String = "NumeroDeAlunosMatriculadosParaImpressao"
        Public Shared NumeroDeAlunosBeneficiadosParaImpressao As String = "NumeroDeAlunosBeneficiadosParaImpressao"
    End Structure

#End Region
End Class
End Namespace
