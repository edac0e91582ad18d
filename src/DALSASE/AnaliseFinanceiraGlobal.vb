' Maps one database table of financial figures to an in-memory record built on SubSonic's
' ActiveRecord base, so a row can be created, loaded, edited and saved through typed properties.
' GetTableSchema builds a schema of nineteen columns once, stores it in BaseSchema and registers
' it with a named data provider. Every constructor, the Schema property and CreateQuery reach that
' schema through SetSQLProps. Properties read and write column values by the names held in the
' nested Columns structure, and each nullable numeric or date column pairs a value property with a
' HasValue flag. The shared Insert and Update methods fill a fresh instance from their arguments
' and save it under the current user's name.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
#Region "Table Struct"
''' <summary>
''' The class is Serializable, and each column property carries XmlAttribute, so column values
''' serialize as XML attributes. The HasValue flags are marked XmlIgnore and stay out of that
''' output, so a NULL numeric column is written as the 0 its getter returns.
''' </summary>
<Serializable()>
Public Class AnaliseFinanceiraGlobal
    Inherits ActiveRecord(Of AnaliseFinanceiraGlobal)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first in every constructor, so the shared schema exists before defaults are
    ''' applied or a row is loaded. This constructor is the one Insert and Update use: it applies
    ''' defaults and then calls MarkNew.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the default constructor, this one never calls InitSetDefaults. ForceDefaults runs
    ''' only when useDatabaseDefaults is True. With False the instance gets neither kind of default
    ''' but is still marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wrapper that gives the constructors one shared call for applying the base-class defaults
    ''' before a row is loaded or marked new.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its key value after defaults are set. MarkNew is not called here,
    ''' so the instance's new-or-existing state is left to LoadByKey.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by a single column value. The strings in the Columns structure, such as
    ''' Columns.Numero, match the schema's column names and can be passed as columnName.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared hook used by every constructor and by the Schema getter. It only delegates to
    ''' GetTableSchema, which returns at once after the first build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor: the first read on a fresh type builds the schema, and later reads return
    ''' BaseSchema directly. CreateQuery and every ...Column property go through here, so none of
    ''' them needs an instance to exist first.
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
    ''' Builds the table definition once per type. The order of the Add calls below is the contract
    ''' for the index-based ...Column properties further down. Inserting, removing or reordering an
    ''' Add shifts every index after it. The table name and the provider name each appear twice,
    ''' once when the schema is created and once in the AddSchema registration, and the two copies
    ''' must stay identical.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Once IsSchemaInitialized is true, later constructor calls skip the whole build, so one
        ' schema object serves all instances.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("E_AnaliseFinanceiraGlobal", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The collection starts empty and is filled only by the Add calls that follow, so the
            ' order of those calls alone decides each column's index.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkAnaliseFinanceiraGlobal As New TableSchema.TableColumn(schema)
            ' The key column is auto-incremented and not nullable, and it gets index 0. That is
            ' why Insert never assigns Pk_AnaliseFinanceiraGlobal and only Update sets it.
            colvarPkAnaliseFinanceiraGlobal.ColumnName = "PK_AnaliseFinanceiraGlobal"
            colvarPkAnaliseFinanceiraGlobal.DataType = DbType.Int32
            colvarPkAnaliseFinanceiraGlobal.MaxLength = 0
            colvarPkAnaliseFinanceiraGlobal.AutoIncrement = True
            colvarPkAnaliseFinanceiraGlobal.IsNullable = False
            colvarPkAnaliseFinanceiraGlobal.IsPrimaryKey = True
            colvarPkAnaliseFinanceiraGlobal.IsForeignKey = False
            colvarPkAnaliseFinanceiraGlobal.IsReadOnly = False
            schema.Columns.Add(colvarPkAnaliseFinanceiraGlobal)

            ' Every column after the key is declared nullable. That is why each numeric and date
            ' property below has a HasValue companion that can tell NULL apart from a stored
            ' value.
            Dim colvarTipo As New TableSchema.TableColumn(schema)
            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.Int32
            colvarTipo.MaxLength = 0
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False
            schema.Columns.Add(colvarTipo)

            Dim colvarCategoriaTipo As New TableSchema.TableColumn(schema)
            colvarCategoriaTipo.ColumnName = "CategoriaTipo"
            colvarCategoriaTipo.DataType = DbType.Int32
            colvarCategoriaTipo.MaxLength = 0
            colvarCategoriaTipo.AutoIncrement = False
            colvarCategoriaTipo.IsNullable = True
            colvarCategoriaTipo.IsPrimaryKey = False
            colvarCategoriaTipo.IsForeignKey = False
            colvarCategoriaTipo.IsReadOnly = False
            schema.Columns.Add(colvarCategoriaTipo)

            Dim colvarFk_AnaliseFinanceira As New TableSchema.TableColumn(schema)
            colvarFk_AnaliseFinanceira.ColumnName = "FK_AnaliseFinanceira"
            colvarFk_AnaliseFinanceira.DataType = DbType.Int32
            colvarFk_AnaliseFinanceira.MaxLength = 0
            colvarFk_AnaliseFinanceira.AutoIncrement = False
            colvarFk_AnaliseFinanceira.IsNullable = True
            colvarFk_AnaliseFinanceira.IsPrimaryKey = False
            colvarFk_AnaliseFinanceira.IsForeignKey = False
            colvarFk_AnaliseFinanceira.IsReadOnly = False
            schema.Columns.Add(colvarFk_AnaliseFinanceira)

            ' The string columns use DbType.AnsiString with MaxLength 50, while numeric and date
            ' columns keep MaxLength 0. Numero, both descriptions, CreatedBy and ModifiedBy are
            ' all declared at 50 characters.
            Dim colvarNumero As New TableSchema.TableColumn(schema)
            colvarNumero.ColumnName = "Numero"
            colvarNumero.DataType = DbType.AnsiString
            colvarNumero.MaxLength = 50
            colvarNumero.AutoIncrement = False
            colvarNumero.IsNullable = True
            colvarNumero.IsPrimaryKey = False
            colvarNumero.IsForeignKey = False
            colvarNumero.IsReadOnly = False
            schema.Columns.Add(colvarNumero)

            Dim colvarDescricaoTipo As New TableSchema.TableColumn(schema)
            colvarDescricaoTipo.ColumnName = "DescricaoTipo"
            colvarDescricaoTipo.DataType = DbType.AnsiString
            colvarDescricaoTipo.MaxLength = 50
            colvarDescricaoTipo.AutoIncrement = False
            colvarDescricaoTipo.IsNullable = True
            colvarDescricaoTipo.IsPrimaryKey = False
            colvarDescricaoTipo.IsForeignKey = False
            colvarDescricaoTipo.IsReadOnly = False
            schema.Columns.Add(colvarDescricaoTipo)

            Dim colvarDescricaoCategoriaTipo As New TableSchema.TableColumn(schema)
            colvarDescricaoCategoriaTipo.ColumnName = "DescricaoCategoriaTipo"
            colvarDescricaoCategoriaTipo.DataType = DbType.AnsiString
            colvarDescricaoCategoriaTipo.MaxLength = 50
            colvarDescricaoCategoriaTipo.AutoIncrement = False
            colvarDescricaoCategoriaTipo.IsNullable = True
            colvarDescricaoCategoriaTipo.IsPrimaryKey = False
            colvarDescricaoCategoriaTipo.IsForeignKey = False
            colvarDescricaoCategoriaTipo.IsReadOnly = False
            schema.Columns.Add(colvarDescricaoCategoriaTipo)

            ' SaldoInicial is the first of seven Double columns, at indexes 7 through 14. Each is
            ' nullable and reads back as 0 when NULL.
            Dim colvarSaldoInicial As New TableSchema.TableColumn(schema)
            colvarSaldoInicial.ColumnName = "SaldoInicial"
            colvarSaldoInicial.DataType = DbType.Double
            colvarSaldoInicial.MaxLength = 0
            colvarSaldoInicial.AutoIncrement = False
            colvarSaldoInicial.IsNullable = True
            colvarSaldoInicial.IsPrimaryKey = False
            colvarSaldoInicial.IsForeignKey = False
            colvarSaldoInicial.IsReadOnly = False
            schema.Columns.Add(colvarSaldoInicial)

            Dim colvarReceitaPropriaNumerario As New TableSchema.TableColumn(schema)
            colvarReceitaPropriaNumerario.ColumnName = "ReceitaPropriaNumerario"
            colvarReceitaPropriaNumerario.DataType = DbType.Double
            colvarReceitaPropriaNumerario.MaxLength = 0
            colvarReceitaPropriaNumerario.AutoIncrement = False
            colvarReceitaPropriaNumerario.IsNullable = True
            colvarReceitaPropriaNumerario.IsPrimaryKey = False
            colvarReceitaPropriaNumerario.IsForeignKey = False
            colvarReceitaPropriaNumerario.IsReadOnly = False
            schema.Columns.Add(colvarReceitaPropriaNumerario)

            Dim colvarVerbaEnviadaPelaDRE As New TableSchema.TableColumn(schema)
            colvarVerbaEnviadaPelaDRE.ColumnName = "VerbaEnviadaPelaDRE"
            colvarVerbaEnviadaPelaDRE.DataType = DbType.Double
            colvarVerbaEnviadaPelaDRE.MaxLength = 0
            colvarVerbaEnviadaPelaDRE.AutoIncrement = False
            colvarVerbaEnviadaPelaDRE.IsNullable = True
            colvarVerbaEnviadaPelaDRE.IsPrimaryKey = False
            colvarVerbaEnviadaPelaDRE.IsForeignKey = False
            colvarVerbaEnviadaPelaDRE.IsReadOnly = False
            schema.Columns.Add(colvarVerbaEnviadaPelaDRE)

            Dim colvarDespesasPagas As New TableSchema.TableColumn(schema)
            colvarDespesasPagas.ColumnName = "DespesasPagas"
            colvarDespesasPagas.DataType = DbType.Double
            colvarDespesasPagas.MaxLength = 0
            colvarDespesasPagas.AutoIncrement = False
            colvarDespesasPagas.IsNullable = True
            colvarDespesasPagas.IsPrimaryKey = False
            colvarDespesasPagas.IsForeignKey = False
            colvarDespesasPagas.IsReadOnly = False
            schema.Columns.Add(colvarDespesasPagas)

            ' SaldoFinal is declared as a separate stored column. Nothing in this class derives it
            ' from SaldoInicial, the receipt columns or DespesasPagas, and nothing checks it
            ' against them.
            Dim colvarSaldoFinal As New TableSchema.TableColumn(schema)
            colvarSaldoFinal.ColumnName = "SaldoFinal"
            colvarSaldoFinal.DataType = DbType.Double
            colvarSaldoFinal.MaxLength = 0
            colvarSaldoFinal.AutoIncrement = False
            colvarSaldoFinal.IsNullable = True
            colvarSaldoFinal.IsPrimaryKey = False
            colvarSaldoFinal.IsForeignKey = False
            colvarSaldoFinal.IsReadOnly = False
            schema.Columns.Add(colvarSaldoFinal)

            Dim colvarReceitaNaoCobradasAcumuladas As New TableSchema.TableColumn(schema)
            colvarReceitaNaoCobradasAcumuladas.ColumnName = "ReceitaNaoCobradasAcumuladas"
            colvarReceitaNaoCobradasAcumuladas.DataType = DbType.Double
            colvarReceitaNaoCobradasAcumuladas.MaxLength = 0
            colvarReceitaNaoCobradasAcumuladas.AutoIncrement = False
            colvarReceitaNaoCobradasAcumuladas.IsNullable = True
            colvarReceitaNaoCobradasAcumuladas.IsPrimaryKey = False
            colvarReceitaNaoCobradasAcumuladas.IsForeignKey = False
            colvarReceitaNaoCobradasAcumuladas.IsReadOnly = False
            schema.Columns.Add(colvarReceitaNaoCobradasAcumuladas)

            Dim colvarEncargosAssumidosENaoSatisfeitosAcumulados As New TableSchema.TableColumn(schema)
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.ColumnName = "EncargosAssumidosENaoSatisfeitosAcumulados"
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.DataType = DbType.Double
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.MaxLength = 0
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.AutoIncrement = False
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.IsNullable = True
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.IsPrimaryKey = False
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.IsForeignKey = False
            colvarEncargosAssumidosENaoSatisfeitosAcumulados.IsReadOnly = False
            schema.Columns.Add(colvarEncargosAssumidosENaoSatisfeitosAcumulados)

            Dim colvarPosicaoEconomica As New TableSchema.TableColumn(schema)
            colvarPosicaoEconomica.ColumnName = "PosicaoEconomica"
            colvarPosicaoEconomica.DataType = DbType.Double
            colvarPosicaoEconomica.MaxLength = 0
            colvarPosicaoEconomica.AutoIncrement = False
            colvarPosicaoEconomica.IsNullable = True
            colvarPosicaoEconomica.IsPrimaryKey = False
            colvarPosicaoEconomica.IsForeignKey = False
            colvarPosicaoEconomica.IsReadOnly = False
            schema.Columns.Add(colvarPosicaoEconomica)

            ' The audit columns take the last four positions, indexes 15 to 18. CreatedOn and
            ' ModifiedOn are DateTime, and CreatedBy and ModifiedBy are AnsiString(50). None of
            ' them has a default declared here.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' Assigning BaseSchema is what ends the Nothing case in the Schema getter. The
            ' AddSchema call that follows registers the same object under the table name.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AnaliseFinanceiraGlobal", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new query bound to this table. It reads through Schema rather than BaseSchema, so
    ''' the schema is built even when no instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The key property has no HasValue companion because its column is not nullable. Update
    ''' assigns it explicitly, while Insert leaves it for the database to generate.
    ''' </summary>
    <XmlAttribute("Pk_AnaliseFinanceiraGlobal")>
    Public Property Pk_AnaliseFinanceiraGlobal As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_AnaliseFinanceiraGlobal)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_AnaliseFinanceiraGlobal, value)
        End Set
    End Property

    <XmlAttribute("Tipo")>
    Public Property Tipo As Integer
        Get
            ' A NULL Tipo reads as 0, so this value alone cannot tell a stored zero from a missing
            ' one; TipoHasValue can. The If expression has type Integer? and is returned as
            ' Integer. That narrowing conversion compiles only because Option Strict is Off.
            Return If(Not GetColumnValue(Of Integer?)(Columns.Tipo) Is Nothing, GetColumnValue(Of Integer?)(Columns.Tipo), CType(0, Integer))
        End Get
        Set(value As Integer)
            ' The setter always stores a value. Assigning 0 to a NULL column therefore stores a
            ' real zero, and TipoHasValue becomes True.
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property TipoHasValue As Boolean
        Get
            ' Reads the same column as Tipo and is True only when it is non-NULL. Example: a row
            ' with Tipo NULL gives Tipo = 0 and TipoHasValue = False, while a row storing 0 gives
            ' Tipo = 0 and TipoHasValue = True.
            Return If(GetColumnValue(Of Integer?)(Columns.Tipo).HasValue, True, False)
        End Get
        Set(value As Boolean)
            ' Setting False writes NULL whatever was stored. Setting True writes 0 only when the
            ' column is currently NULL and otherwise keeps the value. For example, with Tipo 5,
            ' TipoHasValue = True leaves 5, but on a NULL column it stores 0.
            Dim vtemp As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
            If value = False Then
                SetColumnValue(Columns.Tipo, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.Tipo, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CategoriaTipo repeats the Tipo pattern exactly: NULL reads as 0, and CategoriaTipoHasValue
    ''' is the only way to tell NULL from a stored zero.
    ''' </summary>
    <XmlAttribute("CategoriaTipo")>
    Public Property CategoriaTipo As Integer
        Get
            Return If(Not GetColumnValue(Of Integer?)(Columns.CategoriaTipo) Is Nothing, GetColumnValue(Of Integer?)(Columns.CategoriaTipo), CType(0, Integer))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.CategoriaTipo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag to False clears CategoriaTipo to NULL. Setting it to True fills a NULL
    ''' with 0 and leaves any existing number alone.
    ''' </summary>
    <XmlIgnore()>
    Public Property CategoriaTipoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.CategoriaTipo).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Integer? = GetColumnValue(Of Integer?)(Columns.CategoriaTipo)
            If value = False Then
                SetColumnValue(Columns.CategoriaTipo, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.CategoriaTipo, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' FK_AnaliseFinanceira is handled as a plain integer column. It uses the same null-to-zero
    ''' read and the same HasValue pairing as Tipo.
    ''' </summary>
    <XmlAttribute("Fk_AnaliseFinanceira")>
    Public Property Fk_AnaliseFinanceira As Integer
        Get
            Return If(Not GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira) Is Nothing, GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira), CType(0, Integer))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_AnaliseFinanceira, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Fk_AnaliseFinanceiraHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira)
            If value = False Then
                SetColumnValue(Columns.Fk_AnaliseFinanceira, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.Fk_AnaliseFinanceira, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties have no HasValue companion and no substitute value. The getter returns
    ''' whatever GetColumnValue(Of String) yields, unlike the numeric getters, which replace NULL
    ''' with 0.
    ''' </summary>
    <XmlAttribute("Numero")>
    Public Property Numero As String
        Get
            Return GetColumnValue(Of String)(Columns.Numero)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Numero, value)
        End Set
    End Property

    <XmlAttribute("DescricaoTipo")>
    Public Property DescricaoTipo As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoTipo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DescricaoTipo, value)
        End Set
    End Property

    ''' <summary>
    ''' DescricaoCategoriaTipo and DescricaoTipo are stored independently of CategoriaTipo and Tipo.
    ''' Setting one of the numbers does not change the matching description.
    ''' </summary>
    <XmlAttribute("DescricaoCategoriaTipo")>
    Public Property DescricaoCategoriaTipo As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoCategoriaTipo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DescricaoCategoriaTipo, value)
        End Set
    End Property

    ''' <summary>
    ''' The Double columns mirror the integer pattern: NULL reads as 0, and SaldoInicialHasValue
    ''' tells a real zero balance apart from a missing one.
    ''' </summary>
    <XmlAttribute("SaldoInicial")>
    Public Property SaldoInicial As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.SaldoInicial) Is Nothing, GetColumnValue(Of Double?)(Columns.SaldoInicial), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.SaldoInicial, value)
        End Set
    End Property

    ''' <summary>
    ''' Reading this flag is the only way to know whether SaldoInicial came from a stored value or
    ''' from the 0 substituted for NULL.
    ''' </summary>
    <XmlIgnore()>
    Public Property SaldoInicialHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.SaldoInicial).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.SaldoInicial)
            If value = False Then
                SetColumnValue(Columns.SaldoInicial, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.SaldoInicial, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ReceitaPropriaNumerario follows the same read-as-zero rule. A sum over several records made
    ''' through these properties counts NULL rows as zero.
    ''' </summary>
    <XmlAttribute("ReceitaPropriaNumerario")>
    Public Property ReceitaPropriaNumerario As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.ReceitaPropriaNumerario) Is Nothing, GetColumnValue(Of Double?)(Columns.ReceitaPropriaNumerario), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ReceitaPropriaNumerario, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ReceitaPropriaNumerarioHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ReceitaPropriaNumerario).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.ReceitaPropriaNumerario)
            If value = False Then
                SetColumnValue(Columns.ReceitaPropriaNumerario, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.ReceitaPropriaNumerario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' VerbaEnviadaPelaDRE uses the same nullable-Double pattern, with VerbaEnviadaPelaDREHasValue
    ''' as its NULL test.
    ''' </summary>
    <XmlAttribute("VerbaEnviadaPelaDRE")>
    Public Property VerbaEnviadaPelaDRE As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.VerbaEnviadaPelaDRE) Is Nothing, GetColumnValue(Of Double?)(Columns.VerbaEnviadaPelaDRE), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VerbaEnviadaPelaDRE, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property VerbaEnviadaPelaDREHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.VerbaEnviadaPelaDRE).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.VerbaEnviadaPelaDRE)
            If value = False Then
                SetColumnValue(Columns.VerbaEnviadaPelaDRE, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.VerbaEnviadaPelaDRE, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' DespesasPagas is an independent stored figure. Setting it does not change SaldoFinal or any
    ''' other column of this record.
    ''' </summary>
    <XmlAttribute("DespesasPagas")>
    Public Property DespesasPagas As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.DespesasPagas) Is Nothing, GetColumnValue(Of Double?)(Columns.DespesasPagas), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.DespesasPagas, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property DespesasPagasHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DespesasPagas).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.DespesasPagas)
            If value = False Then
                SetColumnValue(Columns.DespesasPagas, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.DespesasPagas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads the stored final balance, or 0 when NULL. The value is never recomputed from the other
    ''' money columns when read.
    ''' </summary>
    <XmlAttribute("SaldoFinal")>
    Public Property SaldoFinal As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.SaldoFinal) Is Nothing, GetColumnValue(Of Double?)(Columns.SaldoFinal), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.SaldoFinal, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property SaldoFinalHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.SaldoFinal).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.SaldoFinal)
            If value = False Then
                SetColumnValue(Columns.SaldoFinal, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.SaldoFinal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ReceitaNaoCobradasAcumuladas uses the same nullable-Double pattern, with NULL read as 0.
    ''' </summary>
    <XmlAttribute("ReceitaNaoCobradasAcumuladas")>
    Public Property ReceitaNaoCobradasAcumuladas As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.ReceitaNaoCobradasAcumuladas) Is Nothing, GetColumnValue(Of Double?)(Columns.ReceitaNaoCobradasAcumuladas), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ReceitaNaoCobradasAcumuladas, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ReceitaNaoCobradasAcumuladasHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ReceitaNaoCobradasAcumuladas).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.ReceitaNaoCobradasAcumuladas)
            If value = False Then
                SetColumnValue(Columns.ReceitaNaoCobradasAcumuladas, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.ReceitaNaoCobradasAcumuladas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' EncargosAssumidosENaoSatisfeitosAcumulados uses the same nullable-Double pattern. Its
    ''' HasValue companion below behaves like the others.
    ''' </summary>
    <XmlAttribute("EncargosAssumidosENaoSatisfeitosAcumulados")>
    Public Property EncargosAssumidosENaoSatisfeitosAcumulados As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.EncargosAssumidosENaoSatisfeitosAcumulados) Is Nothing, GetColumnValue(Of Double?)(Columns.EncargosAssumidosENaoSatisfeitosAcumulados), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.EncargosAssumidosENaoSatisfeitosAcumulados, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property EncargosAssumidosENaoSatisfeitosAcumuladosHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.EncargosAssumidosENaoSatisfeitosAcumulados).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.EncargosAssumidosENaoSatisfeitosAcumulados)
            If value = False Then
                SetColumnValue(Columns.EncargosAssumidosENaoSatisfeitosAcumulados, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.EncargosAssumidosENaoSatisfeitosAcumulados, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' PosicaoEconomica is stored as given and read back as 0 when NULL. No property here computes
    ''' it from the receipt or charge columns.
    ''' </summary>
    <XmlAttribute("PosicaoEconomica")>
    Public Property PosicaoEconomica As Double
        Get
            Return If(Not GetColumnValue(Of Double?)(Columns.PosicaoEconomica) Is Nothing, GetColumnValue(Of Double?)(Columns.PosicaoEconomica), CType(0, Double))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.PosicaoEconomica, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property PosicaoEconomicaHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.PosicaoEconomica).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Double? = GetColumnValue(Of Double?)(Columns.PosicaoEconomica)
            If value = False Then
                SetColumnValue(Columns.PosicaoEconomica, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.PosicaoEconomica, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date columns read NULL as a fixed default DateTime built in the getter, not as Nothing.
    ''' CreatedOnHasValue is the only way to tell that default from a stored date equal to it. The
    ''' CType to Date changes nothing, because Date and DateTime are the same type in Visual Basic.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As Date
        Get
            Return If(Not GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing, GetColumnValue(Of Date?)(Columns.CreatedOn), CType(New DateTime(1900, 1, 1), Date))
        End Get
        Set(value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And vtemp Is Nothing Then
                ' Setting CreatedOnHasValue to True on a NULL column stores the same default the
                ' getter would report. Afterwards, CreatedOn reads unchanged but CreatedOnHasValue
                ' is True.
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), Date))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedBy has no default. Insert and Update copy the caller's argument into it, separately
    ''' from the user name they pass to Save.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' ModifiedOn behaves exactly like CreatedOn: NULL reads as the same fixed default date, and
    ''' its HasValue companion detects NULL.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As Date
        Get
            Return If(Not GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing, GetColumnValue(Of Date?)(Columns.ModifiedOn), CType(New DateTime(1900, 1, 1), Date))
        End Get
        Set(value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set(value As Boolean)
            Dim vtemp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And vtemp Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), Date))
            End If
        End Set
    End Property

    ''' <summary>
    ''' ModifiedBy, the last column, is a plain string with no substitution on read.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "ForeignKey Properties (Reverse) "

#End Region

#Region "Helpers"

#End Region

#Region "Views "

#End Region

#Region "ActiveRecord Support"

#Region "Foreign Keys"

#End Region

    ''' <summary>
    ''' Creates and saves a new row in one call, copying every argument into its property. The key
    ''' is not a parameter because its column is auto-incremented. Every parameter is non-nullable,
    ''' so each nullable column receives a value. A caller cannot insert NULL through this method,
    ''' and passing 0 stores a zero rather than leaving the column empty.
    ''' </summary>
    Public Shared Sub Insert(varTipo As Integer, _
                           varCategoriaTipo As Integer, _
                           varFk_AnaliseFinanceira As Integer, _
                           varNumero As String, _
                           varDescricaoTipo As String, _
                           varDescricaoCategoriaTipo As String, _
                           varSaldoInicial As Double, _
                           varReceitaPropriaNumerario As Double, _
                           varVerbaEnviadaPelaDRE As Double, _
                           varDespesasPagas As Double, _
                           varSaldoFinal As Double, _
                           varReceitaNaoCobradasAcumuladas As Double, _
                           varEncargosAssumidosENaoSatisfeitosAcumulados As Double, _
                           varPosicaoEconomica As Double, _
                           varCreatedOn As Date, _
                           varCreatedBy As String, _
                           varModifiedOn As Date, _
                           varModifiedBy As String)
        ' The default constructor applies defaults and calls MarkNew, so the Save at the end acts
        ' on an item marked new.
        Dim item As New AnaliseFinanceiraGlobal()

        item.Tipo = varTipo
        item.CategoriaTipo = varCategoriaTipo
        item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
        item.Numero = varNumero
        item.DescricaoTipo = varDescricaoTipo
        item.DescricaoCategoriaTipo = varDescricaoCategoriaTipo
        item.SaldoInicial = varSaldoInicial
        item.ReceitaPropriaNumerario = varReceitaPropriaNumerario
        item.VerbaEnviadaPelaDRE = varVerbaEnviadaPelaDRE
        item.DespesasPagas = varDespesasPagas
        item.SaldoFinal = varSaldoFinal
        item.ReceitaNaoCobradasAcumuladas = varReceitaNaoCobradasAcumuladas
        item.EncargosAssumidosENaoSatisfeitosAcumulados = varEncargosAssumidosENaoSatisfeitosAcumulados
        item.PosicaoEconomica = varPosicaoEconomica
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' The user name passed to Save comes from the web request when HttpContext.Current exists
        ' and from the thread's current principal otherwise. This lets the method run both inside
        ' and outside a web request.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites an existing row without reading it first. A blank instance is filled from the
    ''' arguments, including the key, and then marked not new. Every column is written from the
    ''' arguments, so a caller that wants to keep CreatedOn or CreatedBy must pass the stored values
    ''' back in.
    ''' </summary>
    Public Shared Sub Update(varPk_AnaliseFinanceiraGlobal As Integer, _
                           varTipo As Integer, _
                           varCategoriaTipo As Integer, _
                           varFk_AnaliseFinanceira As Integer, _
                           varNumero As String, _
                           varDescricaoTipo As String, _
                           varDescricaoCategoriaTipo As String, _
                           varSaldoInicial As Double, _
                           varReceitaPropriaNumerario As Double, _
                           varVerbaEnviadaPelaDRE As Double, _
                           varDespesasPagas As Double, _
                           varSaldoFinal As Double, _
                           varReceitaNaoCobradasAcumuladas As Double, _
                           varEncargosAssumidosENaoSatisfeitosAcumulados As Double, _
                           varPosicaoEconomica As Double, _
                           varCreatedOn As Date, _
                           varCreatedBy As String, _
                           varModifiedOn As Date, _
                           varModifiedBy As String)
        Dim item As New AnaliseFinanceiraGlobal()

        ' Setting the key is what ties this save to an existing row. Insert has no equivalent
        ' assignment.
        item.Pk_AnaliseFinanceiraGlobal = varPk_AnaliseFinanceiraGlobal
        item.Tipo = varTipo
        item.CategoriaTipo = varCategoriaTipo
        item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
        item.Numero = varNumero
        item.DescricaoTipo = varDescricaoTipo
        item.DescricaoCategoriaTipo = varDescricaoCategoriaTipo
        item.SaldoInicial = varSaldoInicial
        item.ReceitaPropriaNumerario = varReceitaPropriaNumerario
        item.VerbaEnviadaPelaDRE = varVerbaEnviadaPelaDRE
        item.DespesasPagas = varDespesasPagas
        item.SaldoFinal = varSaldoFinal
        item.ReceitaNaoCobradasAcumuladas = varReceitaNaoCobradasAcumuladas
        item.EncargosAssumidosENaoSatisfeitosAcumulados = varEncargosAssumidosENaoSatisfeitosAcumulados
        item.PosicaoEconomica = varPosicaoEconomica
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' The instance came from New(), which marked it new. Setting IsNew to False before Save
        ' makes the save update the row with this key instead of inserting a new one.
        item.IsNew = False
        ' Uses the same choice of user name as Insert: the web request's user when a request is
        ' present, otherwise the thread's principal.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These accessors index Schema.Columns by position, so each must match the Add order in
    ''' GetTableSchema. Example: SaldoInicialColumn returns Columns(7) because SaldoInicial is the
    ''' eighth column added. Reordering the Adds would make these properties return the wrong column
    ''' without any compile error.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AnaliseFinanceiraGlobalColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CategoriaTipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnaliseFinanceiraColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoTipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoCategoriaTipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoInicialColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ReceitaPropriaNumerarioColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property VerbaEnviadaPelaDREColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DespesasPagasColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoFinalColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ReceitaNaoCobradasAcumuladasColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property EncargosAssumidosENaoSatisfeitosAcumuladosColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property PosicaoEconomicaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 15 through 18 belong to the four audit columns, which are the last four Adds in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Index 18 is the last of the nineteen columns. A column added after it in the schema would
    ''' need a new accessor at index 19.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names as shared strings. They serve as the keys for every GetColumnValue
    ''' and SetColumnValue call above and can also be passed to the (columnName, columnValue)
    ''' constructor.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member variable or event.
        ''' Every other member here is Shared, so x is what satisfies that rule.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The string value must match ColumnName in the schema exactly. Note the uppercase PK
        ''' here, while the member name uses Pk_. The same applies to FK_AnaliseFinanceira below.
        ''' </summary>
        Public Shared Pk_AnaliseFinanceiraGlobal As String = "PK_AnaliseFinanceiraGlobal"
        Public Shared Tipo As String = "Tipo"
        Public Shared CategoriaTipo As String = "CategoriaTipo"
        Public Shared Fk_AnaliseFinanceira As String = "FK_AnaliseFinanceira"
        Public Shared Numero As String = "Numero"
        Public Shared DescricaoTipo As String = "DescricaoTipo"
        Public Shared DescricaoCategoriaTipo As String = "DescricaoCategoriaTipo"
        Public Shared SaldoInicial As String = "SaldoInicial"
        Public Shared ReceitaPropriaNumerario As String = "ReceitaPropriaNumerario"
        Public Shared VerbaEnviadaPelaDRE As String = "VerbaEnviadaPelaDRE"
        Public Shared DespesasPagas As String = "DespesasPagas"
        Public Shared SaldoFinal As String = "SaldoFinal"
        Public Shared ReceitaNaoCobradasAcumuladas As String = "ReceitaNaoCobradasAcumuladas"
        Public Shared EncargosAssumidosENaoSatisfeitosAcumulados As String = "EncargosAssumidosENaoSatisfeitosAcumulados"
        Public Shared PosicaoEconomica As String = "PosicaoEconomica"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region
End Class
#End Region
End Namespace
