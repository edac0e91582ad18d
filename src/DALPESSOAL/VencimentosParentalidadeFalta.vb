' Maps rows of the dbo VencimentosParentalidadeFaltas table to SubSonic ActiveRecord objects. Each
' row has an auto-increment integer key, three nullable integer columns and four nullable audit
' columns. Every constructor first calls SetSQLProps, which builds the table schema once, stores
' it in BaseSchema and registers it with the SubSonicProviderFenneZa provider. The typed
' properties, the static Insert and Update helpers and CreateQuery all work from that one shared
' schema. Values pass through GetColumnValue and SetColumnValue, keyed by the names in the Columns
' structure. Each nullable value column pairs a getter that substitutes a placeholder for NULL
' with a HasValue property that exposes or sets the real null.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
'''<summary>
''' ActiveRecord class for the VencimentosParentalidadeFaltas table
''' </summary>
<System.Serializable()> _
Partial Public Class VencimentosParentalidadeFalta
    Inherits SubSonic.ActiveRecord(Of VencimentosParentalidadeFalta)

#Region "Default Settings"
    ''' <summary>
    ''' Must run before any column access on an instance. It only delegates to GetTableSchema, whose
    ''' IsSchemaInitialized check means repeated calls from every constructor skip the schema build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    ''' <summary>
    ''' Creates a blank row for insertion in this order: schema first, then SetDefaults for column
    ''' defaults, then MarkNew so that a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' An alternative to the parameterless constructor that skips SetDefaults. With True it calls
    ''' ForceDefaults instead; with False the row starts with no defaults applied at all, yet it is
    ''' still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value, applying defaults before the load. Unlike the
    ''' two constructors above, it does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads through LoadByParam using one column name and value instead of the key, for example
    ''' Columns.Fk_Vencimento with an integer. It likewise does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazily builds the schema on first static access. This lets shared callers such as
    ''' CreateQuery and the typed column properties work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    ''' <summary>
    ''' Adds columns in a fixed order: key, FK_Vencimento, FK_FaltaFuncionario, TipoTaxa, CreatedOn,
    ''' CreatedBy, ModifiedOn, ModifiedBy. The typed column properties below index Schema.Columns by
    ''' positions 0 to 7, so inserting or reordering a column here shifts every one of those
    ''' indexes.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosParentalidadeFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPkVencimentoParentalidadeFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkVencimentoParentalidadeFalta.ColumnName = "PK_VencimentoParentalidadeFalta"
            colvarPkVencimentoParentalidadeFalta.DataType = DbType.Int32
            colvarPkVencimentoParentalidadeFalta.MaxLength = 0
            ' The key is generated by the database and is not nullable. Insert leaves it unset,
            ' while Update must supply it.
            colvarPkVencimentoParentalidadeFalta.AutoIncrement = True
            colvarPkVencimentoParentalidadeFalta.IsNullable = False
            colvarPkVencimentoParentalidadeFalta.IsPrimaryKey = True
            colvarPkVencimentoParentalidadeFalta.IsForeignKey = False
            colvarPkVencimentoParentalidadeFalta.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkVencimentoParentalidadeFalta)
            Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkVencimento)
            Dim colvarFkFaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkFaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
            colvarFkFaltaFuncionario.DataType = DbType.Int32
            colvarFkFaltaFuncionario.MaxLength = 0
            colvarFkFaltaFuncionario.AutoIncrement = False
            colvarFkFaltaFuncionario.IsNullable = True
            colvarFkFaltaFuncionario.IsPrimaryKey = False
            colvarFkFaltaFuncionario.IsForeignKey = False
            colvarFkFaltaFuncionario.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkFaltaFuncionario)
            Dim colvarTipoTaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoTaxa.ColumnName = "TipoTaxa"
            colvarTipoTaxa.DataType = DbType.Int32
            colvarTipoTaxa.MaxLength = 0
            colvarTipoTaxa.AutoIncrement = False
            colvarTipoTaxa.IsNullable = True
            colvarTipoTaxa.IsPrimaryKey = False
            colvarTipoTaxa.IsForeignKey = False
            colvarTipoTaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoTaxa)
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            ' CreatedBy and ModifiedBy are the only text columns: ANSI strings capped at 255
            ' characters. Their properties pass values through unchanged and have no HasValue
            ' companion.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            ' Assigning BaseSchema is what lets the Schema property skip SetSQLProps on later
            ' calls.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderFenneZa").AddSchema("VencimentosParentalidadeFaltas", schemaTable)
        End If
    End Sub
    ''' <summary>
    ''' Returns a new query over this table on each call. Reading Schema here guarantees the schema
    ''' is built even if no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As SubSonic.Query
        Return New SubSonic.Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The XML attribute names follow the property names, not the database column names, so
    ''' serialized output uses the Pk_ and Fk_ casing.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoParentalidadeFalta")> _
    Public Property Pk_VencimentoParentalidadeFalta() As Integer
        Get
            ' The non-nullable key is read directly as Integer, without the null handling the
            ' other integer columns use.
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoParentalidadeFalta)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoParentalidadeFalta, value)
        End Set
    End Property

    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            ' A NULL FK_Vencimento reads as 0, so this getter cannot tell NULL apart from a stored
            ' 0; Fk_VencimentoHasValue makes that distinction. The same pattern applies to
            ' Fk_FaltaFuncionario and TipoTaxa below.
            Dim nullableValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Vencimento)
            If Not nullableValue.HasValue Then Return 0 Else Return nullableValue.Value
        End Get
        Set(ByVal value As Integer)
            ' The setter always writes a non-null Integer, so assigning through this property can
            ' never restore NULL. Only setting Fk_VencimentoHasValue to False does that.
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization, so the XML attributes do not carry the difference between
    ''' NULL and 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_Vencimento) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            With GetColumnValue(Of Int32?)(Columns.Fk_Vencimento)
                ' Three cases. False writes NULL whatever the current value is. True on a NULL
                ' column writes 0. True on a column that already holds a value leaves it
                ' unchanged, so 42 stays 42. The With block reads the column value once, before
                ' any write.
                If Not value Then SetColumnValue(Columns.Fk_Vencimento, Nothing) Else If value And .HasValue = False Then SetColumnValue(Columns.Fk_Vencimento, 0)
            End With
        End Set
    End Property

    <XmlAttribute("Fk_FaltaFuncionario")> _
    Public Property Fk_FaltaFuncionario() As Integer
        Get
            Dim nullableValue As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_FaltaFuncionario)
            If Not nullableValue.HasValue Then Return 0 Else Return nullableValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FaltaFuncionario, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FaltaFuncionarioHasValue As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_FaltaFuncionario) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            With GetColumnValue(Of Int32?)(Columns.Fk_FaltaFuncionario)
                If Not value Then SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing) Else If value And .HasValue = False Then SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
            End With
        End Set
    End Property

    <XmlAttribute("TipoTaxa")> _
    Public Property TipoTaxa() As Integer
        Get
            Dim nullableValue As Int32? = GetColumnValue(Of Int32?)(Columns.TipoTaxa)
            If Not nullableValue.HasValue Then Return 0 Else Return nullableValue.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoTaxa, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoTaxaHasValue As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.TipoTaxa) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            With GetColumnValue(Of Int32?)(Columns.TipoTaxa)
                If Not value Then SetColumnValue(Columns.TipoTaxa, Nothing) Else If value And .HasValue = False Then SetColumnValue(Columns.TipoTaxa, 0)
            End With
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim nullableValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A NULL date reads as the fixed placeholder built here. CreatedOnHasValue is the only
            ' way to tell that placeholder apart from a stored value of the same date, and setting
            ' it to True on a NULL column writes that same placeholder.
            If Not nullableValue.HasValue Then Return New Date(1900, 1, 1) Else Return nullableValue.Value
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            With GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then SetColumnValue(Columns.CreatedOn, Nothing) Else If value And .HasValue = False Then SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End With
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
    Public Property ModifiedOn() As Date
        Get
            Dim nullableValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not nullableValue.HasValue Then Return New Date(1900, 1, 1) Else Return nullableValue.Value
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            With GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then SetColumnValue(Columns.ModifiedOn, Nothing) Else If value And .HasValue = False Then SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End With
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

#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Creates, fills and saves a new row in one call. Every integer and date argument is written
    ''' as a concrete value, so this helper stores 0 or the given date rather than NULL. To leave a
    ''' column NULL, build an instance and use the HasValue properties instead. The constructor's
    ''' defaults are applied first, but every non-key column is then overwritten.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varTipoTaxa As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As New VencimentosParentalidadeFalta
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
        item.TipoTaxa = varTipoTaxa
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Save receives the current user's name: the web request's user when an HttpContext
        ' exists, otherwise the name on the thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all seven non-key columns of the row with the given key, including the Created
    ''' audit fields. Callers must therefore pass the existing CreatedOn and CreatedBy to keep them.
    ''' No existing row is loaded first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoParentalidadeFalta As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varTipoTaxa As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As New VencimentosParentalidadeFalta
        item.Pk_VencimentoParentalidadeFalta = varPk_VencimentoParentalidadeFalta
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
        item.TipoTaxa = varTipoTaxa
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The constructor marked the item new. Clearing the flag here is what makes Save update
        ' the row with the given key instead of inserting a fresh one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"
    ''' <summary>
    ''' Positions 0 through 7 match the order in which GetTableSchema adds the columns. Each getter
    ''' goes through Schema, so it also triggers the one-time schema build.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoParentalidadeFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TipoTaxaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column-name strings passed to GetColumnValue, SetColumnValue and LoadByParam. They
    ''' are Shared fields rather than constants, and every property reads them at call time.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' Visual Basic requires every structure to declare at least one instance field or event.
        ''' This field meets that rule while all the names below are Shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_VencimentoParentalidadeFalta As String = "PK_VencimentoParentalidadeFalta"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
        Public Shared TipoTaxa As String = "TipoTaxa"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region

End Class

End Namespace
