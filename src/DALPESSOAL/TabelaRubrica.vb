' Maps a database table named TabelaRubricas onto a SubSonic ActiveRecord entity with eighteen
' columns, and exposes each column as a typed property backed by the base class's column store. A
' shared table schema is built once on first use, stored in BaseSchema and registered with the
' named data provider. Every constructor, the query builder and each typed column accessor reach
' that schema through SetSQLProps or the Schema property. Nullable Boolean, Integer and DateTime
' columns appear as non-nullable properties with fallback values, each paired with a HasValue
' property that reads or clears the underlying null. Shared Insert and Update helpers build an
' instance from arguments and save it under the current identity name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

'''<summary>
''' This is an ActiveRecord class which wraps the TabelaRubricas table.
'''</summary>
<Serializable()> _
Public Partial Class TabelaRubrica
    Inherits ActiveRecord(Of TabelaRubrica)

#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Creates an unsaved record. The schema has to exist before SetDefaults runs, because defaults
    ''' are applied per schema column. MarkNew flags the instance so that a later Save treats it as
    ''' a new row rather than an existing one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Never calls InitSetDefaults. When useDatabaseDefaults is True, ForceDefaults is called
    ''' instead; when it is False, no defaults are applied at all. The record is marked new in both
    ''' cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults = True Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base class's SetDefaults so the constructors share one call site for applying
    ''' column defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Builds the schema and applies defaults before asking the base class to load a row by primary
    ''' key value. Unlike the two constructors above, this path does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads through a column name and value instead of the key. The name should be one of the
    ''' strings in the Columns structure so it matches a schema column, for example
    ''' Columns.CodigoInterno.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema getter call this, so it may run many times. The
    ''' IsSchemaInitialized guard in GetTableSchema makes repeat calls do nothing after the first
    ''' build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Shared entry point to the table definition. Reading it before any instance exists still
    ''' works, because a missing BaseSchema triggers the build here.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazy initialisation: the first reader pays for building the schema, and later
            ' readers get the stored table directly.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list in a fixed order. The typed column accessors below read
    ''' Schema.Columns by position, so that order is part of the contract; inserting, removing or
    ''' reordering an Add call shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Skips the whole build once the base class reports the schema as initialised, so the
        ' table is registered with the provider only once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("TabelaRubricas", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' Starts from an empty collection, so the positions used by the typed accessors count
            ' from 0 in the order of the Add calls below.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkTabelaRubrica As New TableSchema.TableColumn(schemaTable)
            ' Added first, so it is index 0 and is what Pk_TabelaRubricaColumn returns.
            colvarPkTabelaRubrica.ColumnName = "Pk_TabelaRubrica"
            colvarPkTabelaRubrica.DataType = DbType.Int32
            colvarPkTabelaRubrica.MaxLength = 0
            ' Marked as generated by the database, which is why Insert never assigns a key value.
            colvarPkTabelaRubrica.AutoIncrement = True
            ' This is the only column declared not nullable; every other column accepts NULL.
            colvarPkTabelaRubrica.IsNullable = False
            colvarPkTabelaRubrica.IsPrimaryKey = True
            colvarPkTabelaRubrica.IsForeignKey = False
            colvarPkTabelaRubrica.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkTabelaRubrica)

            Dim colvarCodigoInterno As New TableSchema.TableColumn(schemaTable)
            colvarCodigoInterno.ColumnName = "CodigoInterno"
            ' AnsiString maps to a non-Unicode string type, and MaxLength 50 records the column
            ' width for this string.
            colvarCodigoInterno.DataType = DbType.AnsiString
            colvarCodigoInterno.MaxLength = 50
            colvarCodigoInterno.AutoIncrement = False
            colvarCodigoInterno.IsNullable = True
            colvarCodigoInterno.IsPrimaryKey = False
            colvarCodigoInterno.IsForeignKey = False
            colvarCodigoInterno.IsReadOnly = False
            schemaTable.Columns.Add(colvarCodigoInterno)

            Dim colvarDocente As New TableSchema.TableColumn(schemaTable)
            colvarDocente.ColumnName = "Docente"
            colvarDocente.DataType = DbType.Boolean
            ' MaxLength stays 0 for non-string types such as Boolean, Int32 and DateTime, since a
            ' width only applies to strings.
            colvarDocente.MaxLength = 0
            colvarDocente.AutoIncrement = False
            colvarDocente.IsNullable = True
            colvarDocente.IsPrimaryKey = False
            colvarDocente.IsForeignKey = False
            colvarDocente.IsReadOnly = False
            schemaTable.Columns.Add(colvarDocente)

            Dim colvarClassificacaoEconomica As New TableSchema.TableColumn(schemaTable)
            colvarClassificacaoEconomica.ColumnName = "ClassificacaoEconomica"
            colvarClassificacaoEconomica.DataType = DbType.AnsiString
            colvarClassificacaoEconomica.MaxLength = 50
            colvarClassificacaoEconomica.AutoIncrement = False
            colvarClassificacaoEconomica.IsNullable = True
            colvarClassificacaoEconomica.IsPrimaryKey = False
            colvarClassificacaoEconomica.IsForeignKey = False
            colvarClassificacaoEconomica.IsReadOnly = False
            schemaTable.Columns.Add(colvarClassificacaoEconomica)

            Dim colvarDesignacao As New TableSchema.TableColumn(schemaTable)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 255
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarDesignacao)

            Dim colvarRetroactivo As New TableSchema.TableColumn(schemaTable)
            colvarRetroactivo.ColumnName = "Retroactivo"
            colvarRetroactivo.DataType = DbType.Boolean
            colvarRetroactivo.MaxLength = 0
            colvarRetroactivo.AutoIncrement = False
            colvarRetroactivo.IsNullable = True
            colvarRetroactivo.IsPrimaryKey = False
            colvarRetroactivo.IsForeignKey = False
            colvarRetroactivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarRetroactivo)

            Dim colvarEntidade As New TableSchema.TableColumn(schemaTable)
            colvarEntidade.ColumnName = "Entidade"
            colvarEntidade.DataType = DbType.Boolean
            colvarEntidade.MaxLength = 0
            colvarEntidade.AutoIncrement = False
            colvarEntidade.IsNullable = True
            colvarEntidade.IsPrimaryKey = False
            colvarEntidade.IsForeignKey = False
            colvarEntidade.IsReadOnly = False
            schemaTable.Columns.Add(colvarEntidade)

            Dim colvarTipoAbono As New TableSchema.TableColumn(schemaTable)
            colvarTipoAbono.ColumnName = "TipoAbono"
            ' Int32 column that is nullable, so the TipoAbono property needs a fallback value when
            ' the database holds NULL.
            colvarTipoAbono.DataType = DbType.Int32
            colvarTipoAbono.MaxLength = 0
            colvarTipoAbono.AutoIncrement = False
            colvarTipoAbono.IsNullable = True
            colvarTipoAbono.IsPrimaryKey = False
            colvarTipoAbono.IsForeignKey = False
            colvarTipoAbono.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoAbono)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' Nullable DateTime; the CreatedOn property substitutes a fixed date when no value is
            ' stored.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarAbreviatura As New TableSchema.TableColumn(schemaTable)
            colvarAbreviatura.ColumnName = "Abreviatura"
            colvarAbreviatura.DataType = DbType.AnsiString
            colvarAbreviatura.MaxLength = 255
            colvarAbreviatura.AutoIncrement = False
            colvarAbreviatura.IsNullable = True
            colvarAbreviatura.IsPrimaryKey = False
            colvarAbreviatura.IsForeignKey = False
            colvarAbreviatura.IsReadOnly = False
            schemaTable.Columns.Add(colvarAbreviatura)

            Dim colvarClassificacao_Poc As New TableSchema.TableColumn(schemaTable)
            ' The database column name uses uppercase POC while the variable and the property use
            ' Poc. Queries by name must use the string held in Columns.Classificacao_Poc, which
            ' matches this spelling.
            colvarClassificacao_Poc.ColumnName = "Classificacao_POC"
            colvarClassificacao_Poc.DataType = DbType.AnsiString
            colvarClassificacao_Poc.MaxLength = 50
            colvarClassificacao_Poc.AutoIncrement = False
            colvarClassificacao_Poc.IsNullable = True
            colvarClassificacao_Poc.IsPrimaryKey = False
            colvarClassificacao_Poc.IsForeignKey = False
            colvarClassificacao_Poc.IsReadOnly = False
            schemaTable.Columns.Add(colvarClassificacao_Poc)

            Dim colvarClassifEconomicaAlternativa As New TableSchema.TableColumn(schemaTable)
            colvarClassifEconomicaAlternativa.ColumnName = "ClassifEconomicaAlternativa"
            colvarClassifEconomicaAlternativa.DataType = DbType.AnsiString
            ' This column and the two OrgaosSociais columns below allow 100 characters, unlike the
            ' 50-character classification columns above.
            colvarClassifEconomicaAlternativa.MaxLength = 100
            colvarClassifEconomicaAlternativa.AutoIncrement = False
            colvarClassifEconomicaAlternativa.IsNullable = True
            colvarClassifEconomicaAlternativa.IsPrimaryKey = False
            colvarClassifEconomicaAlternativa.IsForeignKey = False
            colvarClassifEconomicaAlternativa.IsReadOnly = False
            schemaTable.Columns.Add(colvarClassifEconomicaAlternativa)

            Dim colvarDesignacaoAlternativa As New TableSchema.TableColumn(schemaTable)
            colvarDesignacaoAlternativa.ColumnName = "DesignacaoAlternativa"
            colvarDesignacaoAlternativa.DataType = DbType.AnsiString
            colvarDesignacaoAlternativa.MaxLength = 255
            colvarDesignacaoAlternativa.AutoIncrement = False
            colvarDesignacaoAlternativa.IsNullable = True
            colvarDesignacaoAlternativa.IsPrimaryKey = False
            colvarDesignacaoAlternativa.IsForeignKey = False
            colvarDesignacaoAlternativa.IsReadOnly = False
            schemaTable.Columns.Add(colvarDesignacaoAlternativa)

            Dim colvarClassifEconomica_OrgaosSociais As New TableSchema.TableColumn(schemaTable)
            colvarClassifEconomica_OrgaosSociais.ColumnName = "ClassifEconomica_OrgaosSociais"
            colvarClassifEconomica_OrgaosSociais.DataType = DbType.AnsiString
            colvarClassifEconomica_OrgaosSociais.MaxLength = 100
            colvarClassifEconomica_OrgaosSociais.AutoIncrement = False
            colvarClassifEconomica_OrgaosSociais.IsNullable = True
            colvarClassifEconomica_OrgaosSociais.IsPrimaryKey = False
            colvarClassifEconomica_OrgaosSociais.IsForeignKey = False
            colvarClassifEconomica_OrgaosSociais.IsReadOnly = False
            schemaTable.Columns.Add(colvarClassifEconomica_OrgaosSociais)

            Dim colvarClassificacao_Poc_OrgaosSociais As New TableSchema.TableColumn(schemaTable)
            colvarClassificacao_Poc_OrgaosSociais.ColumnName = "Classificacao_POC_OrgaosSociais"
            colvarClassificacao_Poc_OrgaosSociais.DataType = DbType.AnsiString
            colvarClassificacao_Poc_OrgaosSociais.MaxLength = 100
            colvarClassificacao_Poc_OrgaosSociais.AutoIncrement = False
            colvarClassificacao_Poc_OrgaosSociais.IsNullable = True
            colvarClassificacao_Poc_OrgaosSociais.IsPrimaryKey = False
            colvarClassificacao_Poc_OrgaosSociais.IsForeignKey = False
            colvarClassificacao_Poc_OrgaosSociais.IsReadOnly = False
            schemaTable.Columns.Add(colvarClassificacao_Poc_OrgaosSociais)


            ' The finished table is stored in BaseSchema before it is registered with the provider
            ' under the table name, so later queries can look it up by that name.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("TabelaRubricas", schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a new Query bound to this table. Going through Schema guarantees the table
    ''' definition exists even if no instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Writing the key only changes the in-memory value. Update depends on this to point a freshly
    ''' constructed instance at an existing row.
    ''' </summary>
    <XmlAttribute("Pk_TabelaRubrica")> _
    Public Property Pk_TabelaRubrica() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TabelaRubrica)
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.Pk_TabelaRubrica, value)
        End Set
    End Property

    ''' <summary>
    ''' String properties pass values to and from the column store with no substitution in either
    ''' direction, unlike the Boolean, Integer and DateTime properties.
    ''' </summary>
    <XmlAttribute("CodigoInterno")> _
    Public Property CodigoInterno() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoInterno)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.CodigoInterno, value)
        End Set
    End Property

    ''' <summary>
    ''' A stored NULL reads as False, so False alone cannot tell a NULL from a stored false; use
    ''' DocenteHasValue for that.
    ''' </summary>
    <XmlAttribute("Docente")> _
    Public Property Docente() As Boolean
        Get
            ' The value is read as a nullable Boolean so that a NULL column can be detected before
            ' it is converted.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Docente)
            If tempVal Is Nothing Then
                Return False
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Boolean)

            ' Any assignment stores a real Boolean. Clearing the column back to NULL is only
            ' possible through DocenteHasValue.
            SetColumnValue(Columns.Docente, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialisation because it describes null state rather than data. Reading it
    ''' returns True only when the column holds a non-null value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DocenteHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Docente) Is Nothing Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Docente)
            ' Setting False always clears the column to NULL. For example, a stored True becomes
            ' NULL, and Docente then reads False.
            If value = False Then
                SetColumnValue(Columns.Docente, Nothing)
            ElseIf value = True And colvalue Is Nothing Then
                SetColumnValue(Columns.Docente, False)
            End If
        End Set
    End Property

    <XmlAttribute("ClassificacaoEconomica")> _
    Public Property ClassificacaoEconomica() As String
        Get
            Return GetColumnValue(Of String)(Columns.ClassificacaoEconomica)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.ClassificacaoEconomica, value)
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("Retroactivo")> _
    Public Property Retroactivo() As Boolean
        Get
            ' Same null handling as Docente: NULL reads as False, and RetroactivoHasValue tells a
            ' NULL apart from a stored false.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Retroactivo)
            If tempVal Is Nothing Then
                Return False
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Boolean)

            SetColumnValue(Columns.Retroactivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RetroactivoHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Retroactivo) Is Nothing Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True while the column is NULL writes False, and
            ' setting True while it holds a value changes nothing.
            Dim colvalue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Retroactivo)
            If value = False Then
                SetColumnValue(Columns.Retroactivo, Nothing)
            ElseIf value = True And colvalue Is Nothing Then
                SetColumnValue(Columns.Retroactivo, False)
            End If
        End Set
    End Property

    <XmlAttribute("Entidade")> _
    Public Property Entidade() As Boolean
        Get
            ' NULL reads as False; EntidadeHasValue is needed to separate it from a stored false.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Entidade)
            If tempVal Is Nothing Then
                Return False
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Boolean)

            SetColumnValue(Columns.Entidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EntidadeHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Entidade) Is Nothing Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as the other HasValue setters: False clears to NULL, and True fills only a
            ' NULL, here with False.
            Dim colvalue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Entidade)
            If value = False Then
                SetColumnValue(Columns.Entidade, Nothing)
            ElseIf value = True And colvalue Is Nothing Then
                SetColumnValue(Columns.Entidade, False)
            End If
        End Set
    End Property

    <XmlAttribute("TipoAbono")> _
    Public Property TipoAbono() As Integer
        Get
            ' A NULL TipoAbono reads as 0, so a stored 0 and a NULL look identical here. Check
            ' TipoAbonoHasValue when the difference matters.
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoAbono)
            If tempVal Is Nothing Then
                Return 0
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.TipoAbono, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoAbonoHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.TipoAbono) Is Nothing Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True on a NULL column writes 0, which matches the
            ' getter's fallback, so TipoAbono reads 0 both before and after.
            Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoAbono)
            If value = False Then
                SetColumnValue(Columns.TipoAbono, Nothing)
            ElseIf value = True And colvalue Is Nothing Then
                SetColumnValue(Columns.TipoAbono, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL date reads as 1 January 1900 instead of DateTime.MinValue, so callers
            ' comparing against that date see a NULL the same way as a stored 1900-01-01.
            Dim tempVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If tempVal Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As DateTime)

            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL column stores the same 1900-01-01 value that the getter falls
            ' back to, so the reading does not change but the column stops being NULL.
            Dim colvalue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True And colvalue Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same fallback as CreatedOn: a NULL ModifiedOn reads as 1 January 1900.
            Dim tempVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If tempVal Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As DateTime)

            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears ModifiedOn to NULL. Setting True fills a NULL with 1900-01-01
            ' and leaves an existing date untouched.
            Dim colvalue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True And colvalue Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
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

    <XmlAttribute("Abreviatura")> _
    Public Property Abreviatura() As String
        Get
            Return GetColumnValue(Of String)(Columns.Abreviatura)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.Abreviatura, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute name here is Classificacao_Poc, while the database column is
    ''' Classificacao_POC, so serialised output and column names differ in case.
    ''' </summary>
    <XmlAttribute("Classificacao_Poc")> _
    Public Property Classificacao_Poc() As String
        Get
            Return GetColumnValue(Of String)(Columns.Classificacao_Poc)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.Classificacao_Poc, value)
        End Set
    End Property

    <XmlAttribute("ClassifEconomicaAlternativa")> _
    Public Property ClassifEconomicaAlternativa() As String
        Get
            Return GetColumnValue(Of String)(Columns.ClassifEconomicaAlternativa)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.ClassifEconomicaAlternativa, value)
        End Set
    End Property

    <XmlAttribute("DesignacaoAlternativa")> _
    Public Property DesignacaoAlternativa() As String
        Get
            Return GetColumnValue(Of String)(Columns.DesignacaoAlternativa)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.DesignacaoAlternativa, value)
        End Set
    End Property

    <XmlAttribute("ClassifEconomica_OrgaosSociais")> _
    Public Property ClassifEconomica_OrgaosSociais() As String
        Get
            Return GetColumnValue(Of String)(Columns.ClassifEconomica_OrgaosSociais)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.ClassifEconomica_OrgaosSociais, value)
        End Set
    End Property

    <XmlAttribute("Classificacao_Poc_OrgaosSociais")> _
    Public Property Classificacao_Poc_OrgaosSociais() As String
        Get
            Return GetColumnValue(Of String)(Columns.Classificacao_Poc_OrgaosSociais)
        End Get
        Set(ByVal value As String)

            SetColumnValue(Columns.Classificacao_Poc_OrgaosSociais, value)
        End Set
    End Property

#End Region


#Region "Typed Columns"


    ''' <summary>
    ''' Each typed column accessor returns the schema column at a fixed position that matches the
    ''' Add order in GetTableSchema: Pk_TabelaRubrica is 0 and Classificacao_Poc_OrgaosSociais is
    ''' 17. Going through Schema builds the table first if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TabelaRubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoInternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property DocenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property ClassificacaoEconomicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property RetroactivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property EntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    ''' <summary>
    ''' Index 7 is TipoAbono, the eighth column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property TipoAbonoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property


    Public Shared ReadOnly Property Classificacao_PocColumn() As TableSchema.TableColumn
        Get
            ' Index 13 resolves to the column named Classificacao_POC, which is added after
            ' Abreviatura.
            Return Schema.Columns(13)
        End Get
    End Property


    Public Shared ReadOnly Property ClassifEconomicaAlternativaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property


    Public Shared ReadOnly Property DesignacaoAlternativaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property


    Public Shared ReadOnly Property ClassifEconomica_OrgaosSociaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property


    Public Shared ReadOnly Property Classificacao_Poc_OrgaosSociaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings. The properties use them as keys into the
    ''' column store, so each string must match a ColumnName set in GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A VB Structure must declare at least one instance member to compile; this field
        ''' satisfies that rule, while the shared strings carry the real content.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' These are mutable shared fields rather than constants, so any assignment to one changes
        ''' the key used by every instance.
        ''' </summary>
        Public Shared Pk_TabelaRubrica As String = "Pk_TabelaRubrica"

        Public Shared CodigoInterno As String = "CodigoInterno"

        Public Shared Docente As String = "Docente"

        Public Shared ClassificacaoEconomica As String = "ClassificacaoEconomica"

        Public Shared Designacao As String = "Designacao"

        Public Shared Retroactivo As String = "Retroactivo"

        Public Shared Entidade As String = "Entidade"

        Public Shared TipoAbono As String = "TipoAbono"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        Public Shared Abreviatura As String = "Abreviatura"

        ''' <summary>
        ''' Holds the uppercase POC spelling so property reads and writes hit the real column, even
        ''' though the field name uses Poc.
        ''' </summary>
        Public Shared Classificacao_Poc As String = "Classificacao_POC"

        Public Shared ClassifEconomicaAlternativa As String = "ClassifEconomicaAlternativa"

        Public Shared DesignacaoAlternativa As String = "DesignacaoAlternativa"

        Public Shared ClassifEconomica_OrgaosSociais As String = "ClassifEconomica_OrgaosSociais"

        Public Shared Classificacao_Poc_OrgaosSociais As String = "Classificacao_POC_OrgaosSociais"

    End Structure

#End Region

#Region " Shared Objects - Add/Save/Delete "
    ''' <summary>
    ''' Builds a new record from one argument per non-key column and saves it. The key is left unset
    ''' because the database generates it. Because the Boolean, Integer and DateTime parameters are
    ''' non-nullable, this path always writes a value to those columns and never NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodigoInterno As String, ByVal varDocente As Boolean, ByVal varClassificacaoEconomica As String, ByVal varDesignacao As String, ByVal varRetroactivo As Boolean, ByVal varEntidade As Boolean, ByVal varTipoAbono As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbreviatura As String, ByVal varClassificacao_Poc As String, ByVal varClassifEconomicaAlternativa As String, ByVal varDesignacaoAlternativa As String, ByVal varClassifEconomica_OrgaosSociais As String, ByVal varClassificacao_Poc_OrgaosSociais As String)
        ' The parameterless constructor applies defaults and marks the instance new, so the Save
        ' below creates a row.
        Dim item As New TabelaRubrica()

        item.CodigoInterno = varCodigoInterno

        item.Docente = varDocente

        item.ClassificacaoEconomica = varClassificacaoEconomica

        item.Designacao = varDesignacao

        item.Retroactivo = varRetroactivo

        item.Entidade = varEntidade

        item.TipoAbono = varTipoAbono

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Abreviatura = varAbreviatura

        item.Classificacao_Poc = varClassificacao_Poc

        item.ClassifEconomicaAlternativa = varClassifEconomicaAlternativa

        item.DesignacaoAlternativa = varDesignacaoAlternativa

        item.ClassifEconomica_OrgaosSociais = varClassifEconomica_OrgaosSociais

        item.Classificacao_Poc_OrgaosSociais = varClassificacao_Poc_OrgaosSociais


        ' In a web request the name comes from the HTTP context's user; otherwise the current
        ' thread principal's identity name is passed to Save.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Overwrites every non-key column of the row identified by varPk_TabelaRubrica with the given
    ''' arguments, without loading it first. Any column the caller wants to keep has to be passed in
    ''' with its current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TabelaRubrica As Integer, ByVal varCodigoInterno As String, ByVal varDocente As Boolean, ByVal varClassificacaoEconomica As String, ByVal varDesignacao As String, ByVal varRetroactivo As Boolean, ByVal varEntidade As Boolean, ByVal varTipoAbono As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbreviatura As String, ByVal varClassificacao_Poc As String, ByVal varClassifEconomicaAlternativa As String, ByVal varDesignacaoAlternativa As String, ByVal varClassifEconomica_OrgaosSociais As String, ByVal varClassificacao_Poc_OrgaosSociais As String)
        ' A new instance is used as a carrier. Its defaults are replaced by the assignments below,
        ' since every column is set explicitly.
        Dim item As New TabelaRubrica()

        ' The key is assigned directly, so the row to update is chosen by this value alone.
        item.Pk_TabelaRubrica = varPk_TabelaRubrica

        item.CodigoInterno = varCodigoInterno

        item.Docente = varDocente

        item.ClassificacaoEconomica = varClassificacaoEconomica

        item.Designacao = varDesignacao

        item.Retroactivo = varRetroactivo

        item.Entidade = varEntidade

        item.TipoAbono = varTipoAbono

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Abreviatura = varAbreviatura

        item.Classificacao_Poc = varClassificacao_Poc

        item.ClassifEconomicaAlternativa = varClassifEconomicaAlternativa

        item.DesignacaoAlternativa = varDesignacaoAlternativa

        item.ClassifEconomica_OrgaosSociais = varClassifEconomica_OrgaosSociais

        item.Classificacao_Poc_OrgaosSociais = varClassificacao_Poc_OrgaosSociais

        ' Clears the new flag that the constructor set; without this, Save would treat the
        ' instance as a new row instead of updating the existing one.
        item.IsNew = False

        ' The user name is chosen the same way as in Insert: from the HTTP context when one
        ' exists, otherwise from the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class

End Namespace
