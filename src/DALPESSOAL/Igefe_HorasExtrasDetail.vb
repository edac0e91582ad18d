' Maps one row of the dbo table IGEFE_HorasExtrasDetail to a SubSonic ActiveRecord object, which
' reaches the database through the "SubSonicProviderInovarPessoal" data provider. Every
' constructor first builds or reuses a shared table schema, and every property reads and writes
' column values by name through the base class, using the strings in the Columns structure.
' Nullable numeric and date columns are exposed as plain values with a companion HasValue flag, so
' a null reads back as 0 or as 1 January 1900. The shared Insert and Update methods fill a fresh
' instance from parameters and save it under the current web or thread user name. The typed column
' accessors return schema columns by their position in the order they were added.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Class Igefe_HorasExtrasDetail.
''' </summary>
<Serializable()> _
Public Class Igefe_HorasExtrasDetail
    Inherits ActiveRecord(Of Igefe_HorasExtrasDetail)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an empty record ready to insert. The schema is built before SetDefaults, so defaults
    ''' are applied against known columns. MarkNew flags the instance so that a later Save inserts
    ''' rather than updates. Insert relies on this constructor.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Never calls SetDefaults. With useDatabaseDefaults False the columns keep whatever the base
    ''' class starts them with, and with True ForceDefaults runs instead. In both cases the instance
    ''' is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wrapper that lets the parameterless, key and column/value constructors share one path to the
    ''' base class defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are set first and then replaced by LoadByKey with the row whose
    ''' PK_IGEFEHorasExtrasDetail equals keyID. Unlike the first two constructors, this one does not
    ''' call MarkNew, so the load decides whether the record counts as new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Same as the key constructor but loads by any column. columnName should be one of the Columns
    ''' strings, for example Columns.Mes, because those strings equal the column names declared in
    ''' the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property pass through here, so the schema is in place
    ''' before any column is read or written. Repeated calls are cheap because GetTableSchema does
    ''' nothing once IsSchemaInitialized is True.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy accessor used by CreateQuery and every typed column property. If BaseSchema is still
    ''' Nothing, for example when a shared member is used before any instance has been constructed,
    ''' the schema is built first.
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
    ''' Builds the column metadata only while IsSchemaInitialized is False. The order of the
    ''' Columns.Add calls is a contract: the typed column accessors read Schema.Columns by index 0
    ''' to 19, so inserting or reordering a column shifts every index after it. Each ColumnName must
    ''' also equal the matching string in the Columns structure, because the properties look values
    ''' up by those strings.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("IGEFE_HorasExtrasDetail", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkIGEFEHorasExtrasDetail As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkIGEFEHorasExtrasDetail.ColumnName = "PK_IGEFEHorasExtrasDetail"
            colvarPkIGEFEHorasExtrasDetail.DataType = DbType.Int32
            colvarPkIGEFEHorasExtrasDetail.MaxLength = 0
            colvarPkIGEFEHorasExtrasDetail.AutoIncrement = True
            colvarPkIGEFEHorasExtrasDetail.IsNullable = False
            colvarPkIGEFEHorasExtrasDetail.IsPrimaryKey = True
            colvarPkIGEFEHorasExtrasDetail.IsForeignKey = False
            colvarPkIGEFEHorasExtrasDetail.IsReadOnly = False
            schema.Columns.Add(colvarPkIGEFEHorasExtrasDetail)

            ' Declared nullable, so its property is paired with Fk_IGEFEHorasExtrasHasValue. In
            ' this schema it is a plain Int32 column with IsForeignKey False.
            Dim colvarFkIGEFEHorasExtras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkIGEFEHorasExtras.ColumnName = "Fk_IGEFEHorasExtras"
            colvarFkIGEFEHorasExtras.DataType = DbType.Int32
            colvarFkIGEFEHorasExtras.MaxLength = 0
            colvarFkIGEFEHorasExtras.AutoIncrement = False
            colvarFkIGEFEHorasExtras.IsNullable = True
            colvarFkIGEFEHorasExtras.IsPrimaryKey = False
            colvarFkIGEFEHorasExtras.IsForeignKey = False
            colvarFkIGEFEHorasExtras.IsReadOnly = False
            schema.Columns.Add(colvarFkIGEFEHorasExtras)

            ' Ano and Mes are nullable Int32 columns with no range declared. Any Int32 value,
            ' including 0 or 13, passes through this class unchanged.
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schema.Columns.Add(colvarMes)

            ' String columns are AnsiString with a MaxLength of 10 here. Numeric and date columns
            ' use MaxLength 0 because a length does not apply to them.
            Dim colvarIndice As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIndice.ColumnName = "Indice"
            colvarIndice.DataType = DbType.AnsiString
            colvarIndice.MaxLength = 10
            colvarIndice.AutoIncrement = False
            colvarIndice.IsNullable = True
            colvarIndice.IsPrimaryKey = False
            colvarIndice.IsForeignKey = False
            colvarIndice.IsReadOnly = False
            schema.Columns.Add(colvarIndice)

            ' Double columns such as this one map to the Nullable(Of Double) pattern in the
            ' properties below and read as 0 when the stored value is null.
            Dim colvarHorarioSemanal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHorarioSemanal.ColumnName = "HorarioSemanal"
            colvarHorarioSemanal.DataType = DbType.Double
            colvarHorarioSemanal.MaxLength = 0
            colvarHorarioSemanal.AutoIncrement = False
            colvarHorarioSemanal.IsNullable = True
            colvarHorarioSemanal.IsPrimaryKey = False
            colvarHorarioSemanal.IsForeignKey = False
            colvarHorarioSemanal.IsReadOnly = False
            schema.Columns.Add(colvarHorarioSemanal)

            ' Classificacao and TipoPessoal allow 20 characters, while FF and Indice allow 10.
            Dim colvarClassificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarClassificacao.ColumnName = "Classificacao"
            colvarClassificacao.DataType = DbType.AnsiString
            colvarClassificacao.MaxLength = 20
            colvarClassificacao.AutoIncrement = False
            colvarClassificacao.IsNullable = True
            colvarClassificacao.IsPrimaryKey = False
            colvarClassificacao.IsForeignKey = False
            colvarClassificacao.IsReadOnly = False
            schema.Columns.Add(colvarClassificacao)

            Dim colvarFf As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFf.ColumnName = "FF"
            colvarFf.DataType = DbType.AnsiString
            colvarFf.MaxLength = 10
            colvarFf.AutoIncrement = False
            colvarFf.IsNullable = True
            colvarFf.IsPrimaryKey = False
            colvarFf.IsForeignKey = False
            colvarFf.IsReadOnly = False
            schema.Columns.Add(colvarFf)

            Dim colvarTipoPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTipoPessoal.ColumnName = "TipoPessoal"
            colvarTipoPessoal.DataType = DbType.AnsiString
            colvarTipoPessoal.MaxLength = 20
            colvarTipoPessoal.AutoIncrement = False
            colvarTipoPessoal.IsNullable = True
            colvarTipoPessoal.IsPrimaryKey = False
            colvarTipoPessoal.IsForeignKey = False
            colvarTipoPessoal.IsReadOnly = False
            schema.Columns.Add(colvarTipoPessoal)

            ' VencBase, Coeficiente and the three Valor columns are independent Doubles. This
            ' class stores each one as given and computes none of them from the others, so callers
            ' must set every one they need.
            Dim colvarVencBase As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencBase.ColumnName = "VencBase"
            colvarVencBase.DataType = DbType.Double
            colvarVencBase.MaxLength = 0
            colvarVencBase.AutoIncrement = False
            colvarVencBase.IsNullable = True
            colvarVencBase.IsPrimaryKey = False
            colvarVencBase.IsForeignKey = False
            colvarVencBase.IsReadOnly = False
            schema.Columns.Add(colvarVencBase)

            Dim colvarCoeficiente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCoeficiente.ColumnName = "Coeficiente"
            colvarCoeficiente.DataType = DbType.Double
            colvarCoeficiente.MaxLength = 0
            colvarCoeficiente.AutoIncrement = False
            colvarCoeficiente.IsNullable = True
            colvarCoeficiente.IsPrimaryKey = False
            colvarCoeficiente.IsForeignKey = False
            colvarCoeficiente.IsReadOnly = False
            schema.Columns.Add(colvarCoeficiente)

            Dim colvarValorPago As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorPago.ColumnName = "ValorPago"
            colvarValorPago.DataType = DbType.Double
            colvarValorPago.MaxLength = 0
            colvarValorPago.AutoIncrement = False
            colvarValorPago.IsNullable = True
            colvarValorPago.IsPrimaryKey = False
            colvarValorPago.IsForeignKey = False
            colvarValorPago.IsReadOnly = False
            schema.Columns.Add(colvarValorPago)

            Dim colvarValorCorreto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorCorreto.ColumnName = "ValorCorreto"
            colvarValorCorreto.DataType = DbType.Double
            colvarValorCorreto.MaxLength = 0
            colvarValorCorreto.AutoIncrement = False
            colvarValorCorreto.IsNullable = True
            colvarValorCorreto.IsPrimaryKey = False
            colvarValorCorreto.IsForeignKey = False
            colvarValorCorreto.IsReadOnly = False
            schema.Columns.Add(colvarValorCorreto)

            Dim colvarValorHorasExtras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorHorasExtras.ColumnName = "ValorHorasExtras"
            colvarValorHorasExtras.DataType = DbType.Double
            colvarValorHorasExtras.MaxLength = 0
            colvarValorHorasExtras.AutoIncrement = False
            colvarValorHorasExtras.IsNullable = True
            colvarValorHorasExtras.IsPrimaryKey = False
            colvarValorHorasExtras.IsForeignKey = False
            colvarValorHorasExtras.IsReadOnly = False
            schema.Columns.Add(colvarValorHorasExtras)

            ' The audit dates CreatedOn, ModifiedOn and DeletedOn are nullable DateTime columns,
            ' and their properties return 1 January 1900 for null. The matching By columns allow
            ' up to 250 characters.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' Assigning BaseSchema is what lets the Schema property stop rebuilding. Registering
            ' the schema with the provider under the table name lets later queries on that
            ' provider resolve the table by name.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("IGEFE_HorasExtrasDetail", schema)
        End If

    End Sub

    ''' <summary>
    ''' Returns a new Query on each call, bound to this table's schema, so conditions added by one
    ''' caller are not shared with another caller's query.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The primary key is read as a plain Integer with no HasValue companion, matching its
    ''' non-nullable column. The XML attribute name differs in case from the database column
    ''' PK_IGEFEHorasExtrasDetail. The XML name affects only serialization, while reads and writes
    ''' go through Columns.Pk_IGEFEHorasExtrasDetail.
    ''' </summary>
    <XmlAttribute("Pk_IGEFEHorasExtrasDetail")> _
    Public Property Pk_IGEFEHorasExtrasDetail() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_IGEFEHorasExtrasDetail)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_IGEFEHorasExtrasDetail, value)
        End Set
    End Property

    ''' <summary>
    ''' Getter pattern shared by every nullable numeric property: the column is read as Nullable(Of
    ''' Integer) and a null becomes 0. A caller therefore cannot tell a stored 0 from null without
    ''' Fk_IGEFEHorasExtrasHasValue. For example, a row whose Fk_IGEFEHorasExtras is null reads 0
    ''' here and False from the HasValue property.
    ''' </summary>
    <XmlAttribute("Fk_IGEFEHorasExtras")> _
    Public Property Fk_IGEFEHorasExtras() As Integer
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_IGEFEHorasExtras)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Integer)
            ' Any Integer assigned here, 0 included, makes the column non-null. Only the HasValue
            ' setter can make it null again.
            SetColumnValue(Columns.Fk_IGEFEHorasExtras, value)
        End Set
    End Property
    ''' <summary>
    ''' Setter pattern shared by every HasValue property. False writes Nothing, so the column is
    ''' null on the next save. True writes 0 only when the column is currently null and otherwise
    ''' leaves the value alone. For example, with the column at 42, setting True keeps 42, while
    ''' setting False and then True leaves 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_IGEFEHorasExtrasHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_IGEFEHorasExtras)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first only so that setting True does not overwrite an
            ' existing number with 0.
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_IGEFEHorasExtras)
            If Not value Then
                SetColumnValue(Columns.Fk_IGEFEHorasExtras, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.Fk_IGEFEHorasExtras, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ano follows the same rules as Fk_IGEFEHorasExtras. Because an unset year reads as 0, code
    ''' that checks Ano alone sees no difference between a missing year and year 0; AnoHasValue
    ''' makes that distinction.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mes behaves like Ano. A null month reads as 0, which no real month uses, but MesHasValue
    ''' remains the reliable test.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties have no HasValue companion and no substitute value. What the column holds
    ''' is returned as GetColumnValue(Of String) gives it, and a null is not turned into an empty
    ''' string here. Values longer than the declared MaxLength are not shortened in this class.
    ''' </summary>
    <XmlAttribute("Indice")> _
    Public Property Indice() As String
        Get
            Return GetColumnValue(Of String)(Columns.Indice)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Indice, value)
        End Set
    End Property

    ''' <summary>
    ''' Double columns use the same pattern as the Integer ones, with null read as 0.0.
    ''' HorarioSemanalHasValue separates a real zero from a missing value.
    ''' </summary>
    <XmlAttribute("HorarioSemanal")> _
    Public Property HorarioSemanal() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorarioSemanal)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorarioSemanal, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property HorarioSemanalHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorarioSemanal)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorarioSemanal)
            If Not value Then
                SetColumnValue(Columns.HorarioSemanal, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.HorarioSemanal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Classificacao")> _
    Public Property Classificacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Classificacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Classificacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Named Ff in code and in XML, but stored in the column "FF" through Columns.Ff.
    ''' </summary>
    <XmlAttribute("Ff")> _
    Public Property Ff() As String
        Get
            Return GetColumnValue(Of String)(Columns.Ff)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ff, value)
        End Set
    End Property

    <XmlAttribute("TipoPessoal")> _
    Public Property TipoPessoal() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoPessoal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoPessoal, value)
        End Set
    End Property

    <XmlAttribute("VencBase")> _
    Public Property VencBase() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencBase)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.VencBase, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property VencBaseHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencBase)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencBase)
            If Not value Then
                SetColumnValue(Columns.VencBase, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.VencBase, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Coeficiente")> _
    Public Property Coeficiente() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coeficiente)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Coeficiente, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CoeficienteHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coeficiente)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Coeficiente)
            If Not value Then
                SetColumnValue(Columns.Coeficiente, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.Coeficiente, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ValorPago is read and written as given. Comparing it with ValorCorreto is left to callers,
    ''' who should check both HasValue flags first, since a null in either one reads as 0.
    ''' </summary>
    <XmlAttribute("ValorPago")> _
    Public Property ValorPago() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorPago)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorPago, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorPagoHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorPago)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorPago)
            If Not value Then
                SetColumnValue(Columns.ValorPago, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.ValorPago, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorCorreto")> _
    Public Property ValorCorreto() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorCorreto)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorCorreto, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorCorretoHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorCorreto)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorCorreto)
            If Not value Then
                SetColumnValue(Columns.ValorCorreto, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.ValorCorreto, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorHorasExtras")> _
    Public Property ValorHorasExtras() As Double
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHorasExtras)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return 0
            End If
            Return Nothing
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorHorasExtras, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorHorasExtrasHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHorasExtras)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHorasExtras)
            If Not value Then
                SetColumnValue(Columns.ValorHorasExtras, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.ValorHorasExtras, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates use 1 January 1900 instead of 0 as the substitute for null, so a row whose CreatedOn
    ''' is null reads as that date. Check CreatedOnHasValue before treating the value as real.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return New DateTime(1900, 1, 1)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null CreatedOn stores 1 January 1900 itself. The substitute then becomes a
    ''' real stored value, and CreatedOnHasValue stays True afterwards.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And varResult Is Nothing Then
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

    ''' <summary>
    ''' ModifiedOn follows the same date rule as CreatedOn. The setter stores whatever Date it
    ''' receives, including the 1900 substitute read from another null record.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return New DateTime(1900, 1, 1)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And varResult Is Nothing Then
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

    ''' <summary>
    ''' Same date rule as the other audit dates. Because Insert and Update always assign a Date
    ''' here, rows written through them never hold null in DeletedOn.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
            If (Not varResult Is Nothing) Then
                Return varResult
            ElseIf varResult Is Nothing Then
                Return New DateTime(1900, 1, 1)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
            If varResult Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And varResult Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Inserts and Updates"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varFk_IGEFEHorasExtras As Integer,ByVal varAno As Integer,ByVal varMes As Integer,ByVal varIndice As String,ByVal varHorarioSemanal As Double,ByVal varClassificacao As String,ByVal varFf As String,ByVal varTipoPessoal As String,ByVal varVencBase As Double,ByVal varCoeficiente As Double,ByVal varValorPago As Double,ByVal varValorCorreto As Double,ByVal varValorHorasExtras As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDeletedOn As Date,ByVal varDeletedBy As String)
        ' Uses the parameterless constructor, so the item has defaults applied and is marked new
        ' before the assignments. PK_IGEFEHorasExtrasDetail is left unset because the database
        ' generates it. Every nullable numeric and date column receives a concrete value, so none
        ' of them can be inserted as null through this method; string parameters passed as Nothing
        ' are stored as given.
        Dim item As New Igefe_HorasExtrasDetail()

        item.Fk_IGEFEHorasExtras = varFk_IGEFEHorasExtras
        item.Ano = varAno
        item.Mes = varMes
        item.Indice = varIndice
        item.HorarioSemanal = varHorarioSemanal
        item.Classificacao = varClassificacao
        item.Ff = varFf
        item.TipoPessoal = varTipoPessoal
        item.VencBase = varVencBase
        item.Coeficiente = varCoeficiente
        item.ValorPago = varValorPago
        item.ValorCorreto = varValorCorreto
        item.ValorHorasExtras = varValorHorasExtras
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The user name passed to Save comes from the web request when HttpContext.Current exists
        ' and otherwise from the thread's current principal. The same method therefore works both
        ' inside and outside an ASP.NET request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_IGEFEHorasExtrasDetail As Integer,ByVal varFk_IGEFEHorasExtras As Integer,ByVal varAno As Integer,ByVal varMes As Integer,ByVal varIndice As String,ByVal varHorarioSemanal As Double,ByVal varClassificacao As String,ByVal varFf As String,ByVal varTipoPessoal As String,ByVal varVencBase As Double,ByVal varCoeficiente As Double,ByVal varValorPago As Double,ByVal varValorCorreto As Double,ByVal varValorHorasExtras As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDeletedOn As Date,ByVal varDeletedBy As String)
        ' Builds an unloaded instance instead of fetching the row, so every column is overwritten
        ' with the parameters and there is no partial update. Setting the primary key identifies
        ' which row changes.
        Dim item As New Igefe_HorasExtrasDetail()

        item.Pk_IGEFEHorasExtrasDetail = varPk_IGEFEHorasExtrasDetail
        item.Fk_IGEFEHorasExtras = varFk_IGEFEHorasExtras
        item.Ano = varAno
        item.Mes = varMes
        item.Indice = varIndice
        item.HorarioSemanal = varHorarioSemanal
        item.Classificacao = varClassificacao
        item.Ff = varFf
        item.TipoPessoal = varTipoPessoal
        item.VencBase = varVencBase
        item.Coeficiente = varCoeficiente
        item.ValorPago = varValorPago
        item.ValorCorreto = varValorCorreto
        item.ValorHorasExtras = varValorHorasExtras
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Must come after the constructor, which marked the item new. Without this line, Save
        ' would attempt an insert instead of an update of the row named by
        ' varPk_IGEFEHorasExtrasDetail.
        item.IsNew = False

        ' Same user name source as in Insert: the web request user when HttpContext.Current
        ' exists, otherwise the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 is the first column added in GetTableSchema, and each accessor below relies on the
    ''' same add order. For example, VencBaseColumn returns Columns(9) because VencBase is the tenth
    ''' column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_IGEFEHorasExtrasDetailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_IGEFEHorasExtrasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property IndiceColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioSemanalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ClassificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property FfColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property TipoPessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property VencBaseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CoeficienteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ValorPagoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ValorCorretoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ValorHorasExtrasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' DeletedBy is the last of the 20 columns, at index 19. A column appended at the end
            ' of GetTableSchema would take index 20 without disturbing these accessors.
            Return Schema.Columns(19)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Column name strings used by every property; they can also be passed to the column/value
    ''' constructor. Ff maps to "FF" and Pk_IGEFEHorasExtrasDetail to "PK_IGEFEHorasExtrasDetail",
    ''' so the string values, not the member names, must match the schema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and this field meets
        ''' that requirement because every other member is Shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_IGEFEHorasExtrasDetail As String = "PK_IGEFEHorasExtrasDetail"
        Public Shared Fk_IGEFEHorasExtras As String = "Fk_IGEFEHorasExtras"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Indice As String = "Indice"
        Public Shared HorarioSemanal As String = "HorarioSemanal"
        Public Shared Classificacao As String = "Classificacao"
        Public Shared Ff As String = "FF"
        Public Shared TipoPessoal As String = "TipoPessoal"
        Public Shared VencBase As String = "VencBase"
        Public Shared Coeficiente As String = "Coeficiente"
        Public Shared ValorPago As String = "ValorPago"
        Public Shared ValorCorreto As String = "ValorCorreto"
        Public Shared ValorHorasExtras As String = "ValorHorasExtras"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure

#End Region

End Class
End Namespace
