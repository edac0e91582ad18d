' Maps the R_TipoCantina table in the dbo schema to an ActiveRecord entity with seven columns: an
' auto-increment integer key, a nullable integer Tipo, a 50-character Descricao and four audit
' columns. Every constructor and the shared Schema property first run GetTableSchema, which builds
' the column list once and registers it with the SubSonicProviderGallerex provider. The property
' accessors, typed column accessors and CreateQuery all read that shared schema. Nullable columns
' are exposed as non-nullable values with fallbacks, paired with HasValue properties that read or
' clear the underlying null. The shared Insert and Update methods build a record from parameters
' and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the R_TipoCantina table.
''' </summary>
<Serializable()> _
Public Class TipoCantina

    Inherits ActiveRecord(Of TipoCantina)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The schema is built first so the column list exists before
    ''' SetDefaults fills it, and MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    'Moved from the Init Method
    Public Sub New(useDatabaseDefaults As Boolean)
        ' Unlike the parameterless constructor, this one skips SetDefaults. ForceDefaults runs
        ' only when useDatabaseDefaults is True, so passing False leaves the columns without any
        ' defaults applied.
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
    ''' Loads the row whose primary key equals keyID; this constructor does not call MarkNew, so it
    ''' does not flag the instance as new.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a single column match rather than by key; columnName should be one of the names in
    ''' the Columns structure, for example Columns.Descricao.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazily builds the schema on first access, so shared members such as CreateQuery and
            ' the typed column accessors work before any instance is created.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If

            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' This guard keeps the schema from being built more than once; later constructors reuse
        ' the registered table instead of rebuilding it.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table
            schema = New TableSchema.Table("R_TipoCantina", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))


            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPK_TipoCantina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarPK_TipoCantina.ColumnName = "PK_TipoCantina"
            colvarPK_TipoCantina.DataType = DbType.Int32
            colvarPK_TipoCantina.MaxLength = 0
            ' The database generates the key, so Insert never sets Pk_TipoCantina.
            colvarPK_TipoCantina.AutoIncrement = True
            colvarPK_TipoCantina.IsNullable = False
            colvarPK_TipoCantina.IsPrimaryKey = True
            colvarPK_TipoCantina.IsForeignKey = False
            colvarPK_TipoCantina.IsReadOnly = False

            ' Columns are added in a fixed order, and that order is the index the typed column
            ' accessors use (key is 0, Tipo 1, up to ModifiedBy 6). Inserting or reordering an Add
            ' shifts every accessor.
            schema.Columns.Add(colvarPK_TipoCantina)

            Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.Int32
            colvarTipo.MaxLength = 0
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False

            schema.Columns.Add(colvarTipo)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            ' AnsiString with MaxLength 50 describes a non-Unicode column of up to 50 characters;
            ' the two "By" columns below follow the same rule.
            colvarDescricao.MaxLength = 50
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False

            schema.Columns.Add(colvarDescricao)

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
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is assigned before provider registration, so the Schema property sees a
            ' built table from this point on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_TipoCantina", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_TipoCantina")>
    Public Property Pk_TipoCantina As Integer
        Get
            ' The key is read as a plain Integer because the column is not nullable. The column
            ' name comes from Columns, whose value PK_TipoCantina differs in case from this
            ' property's name.
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoCantina)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_TipoCantina, value)
        End Set
    End Property

    <XmlAttribute("Tipo")>
    Public Property Tipo As Integer
        Get
            ' A null is read as Integer? and turned into 0, so a missing Tipo and a stored 0 look
            ' the same; use TipoHasValue to tell them apart.
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
            If Not ret.HasValue Then Return 0 Else Return ret.Value
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property TipoHasValue As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Tipo).HasValue Then Return True Else Return False
        End Get
        Set(value As Boolean)
            ' Setting False stores a database null. Setting True stores 0 only when the column is
            ' currently null, so True on a row holding 7 keeps 7, and True on a null row turns it
            ' into 0.
            Dim n As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
            If Not value Then
                SetColumnValue(Columns.Tipo, Nothing)
            ElseIf value And Not n.HasValue Then
                SetColumnValue(Columns.Tipo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descricao")>
    Public Property Descricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' A null date comes back as 1 January 1900 rather than failing, so callers can test
            ' for that sentinel or use CreatedOnHasValue.
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not ret.HasValue Then Return New DateTime(1900, 1, 1) Else Return ret.Value
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then Return True Else Return False
        End Get
        Set(value As Boolean)
            ' Follows the same rule as TipoHasValue: False clears the column to null, and True
            ' fills a null with 1 January 1900 while leaving an existing date alone.
            Dim n As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not n.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            ' A null ModifiedOn is reported as 1 January 1900, like CreatedOn; ModifiedOnHasValue
            ' below uses the same fill and clear rule.
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not ret.HasValue Then Return New DateTime(1900, 1, 1) Else Return ret.Value
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then Return True Else Return False
        End Get
        Set(value As Boolean)
            Dim n As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not n.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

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

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varTipo As Integer, varDescricao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The new instance is marked new, so Save inserts a row and the database assigns the key.
        Dim item As New TipoCantina()
        ' Tipo is always given a value here, so Insert cannot store a null Tipo; the same holds
        ' for both dates.
        item.Tipo = varTipo

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Outside a web request HttpContext.Current is Nothing, so the user name is taken from the
        ' thread's principal instead; either name is handed to Save.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_TipoCantina As Integer, varTipo As Integer, varDescricao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The record is not loaded from the database, so every column is overwritten with the
        ' passed values. A caller must supply all of them, not just the changed ones.
        Dim item As New TipoCantina()
        item.Pk_TipoCantina = varPk_TipoCantina

        item.Tipo = varTipo

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save issue an update for the row keyed by varPk_TipoCantina instead
        ' of an insert.
        item.IsNew = False

        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_TipoCantinaColumn() As TableSchema.TableColumn
        Get
            ' Index 0 matches the first Add in GetTableSchema, and the indexes below follow the
            ' same order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. This field exists
        ''' for that purpose and holds no data; callers use the shared names below.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These strings are the column names passed to GetColumnValue, SetColumnValue and
        ''' LoadByParam, and must match the ColumnName values in GetTableSchema exactly as spelled.
        ''' </summary>
        Public Shared Pk_TipoCantina As String = "PK_TipoCantina"
        Public Shared Tipo As String = "Tipo"
        Public Shared Descricao As String = "Descricao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

End Class
End Namespace
