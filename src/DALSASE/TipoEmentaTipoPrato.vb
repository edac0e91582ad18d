' Maps one row of the R_TipoEmentaTipoPrato table onto a SubSonic ActiveRecord. Each row pairs an
' FK_TipoEmenta value with an FK_TipoPrato value and carries audit columns. The table schema is
' built once on first use, stored in BaseSchema and registered with the provider, and every
' constructor, query and typed column accessor reaches it through SetSQLProps or Schema. Instance
' properties read and write column values by the names in the Columns structure, turning database
' nulls into 0 or 1 January 1900 on read. The shared Insert and Update methods fill a fresh
' instance and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the R_TipoEmentaTipoPrato table.
''' </summary>
<Serializable()> _
Public Class TipoEmentaTipoPrato
    Inherits ActiveRecord(Of TipoEmentaTipoPrato)
#Region "Constructors"
    ''' <summary>
    ''' Creates an unsaved row with the class defaults applied; the schema is set up first so column
    ''' values have a table definition to belong to.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Unlike the parameterless constructor, passing False applies no defaults at all, while True
    ''' forces the database defaults instead of the class ones.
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
    ''' Loads the row whose primary key equals keyID; it does not call MarkNew, leaving the
    ''' new-or-existing state to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue instead of by key; columnName is expected
    ''' to be one of the names in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shadows the base SetSQLProps so this class's own schema is used; repeated calls are cheap
    ''' because GetTableSchema does nothing once IsSchemaInitialized is set.
    ''' </summary>
    Protected Overloads Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on demand when BaseSchema is still Nothing, so shared callers such as
    ''' CreateQuery and the typed column accessors work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If (BaseSchema Is Nothing) Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Columns are added in a fixed order, PK_TipoEmentaTipoPrato at index 0 through ModifiedBy at
    ''' index 6, and the typed column accessors rely on those positions, so adding or reordering
    ''' columns here means updating their indexes.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("R_TipoEmentaTipoPrato", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_TipoEmentaTipoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_TipoEmentaTipoPrato.ColumnName = "PK_TipoEmentaTipoPrato"
            colvarPk_TipoEmentaTipoPrato.DataType = DbType.Int32
            colvarPk_TipoEmentaTipoPrato.MaxLength = 0
            ' The key is generated by the database, which is why Insert never sets it.
            colvarPk_TipoEmentaTipoPrato.AutoIncrement = True
            colvarPk_TipoEmentaTipoPrato.IsNullable = False
            colvarPk_TipoEmentaTipoPrato.IsPrimaryKey = True
            colvarPk_TipoEmentaTipoPrato.IsForeignKey = False
            colvarPk_TipoEmentaTipoPrato.IsReadOnly = False
            schema.Columns.Add(colvarPk_TipoEmentaTipoPrato)

            Dim colvarFk_TipoEmenta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_TipoEmenta.ColumnName = "FK_TipoEmenta"
            colvarFk_TipoEmenta.DataType = DbType.Int32
            colvarFk_TipoEmenta.MaxLength = 0
            colvarFk_TipoEmenta.AutoIncrement = False
            ' Both FK columns are nullable, which is why their properties come with HasValue
            ' companions.
            colvarFk_TipoEmenta.IsNullable = True
            colvarFk_TipoEmenta.IsPrimaryKey = False
            colvarFk_TipoEmenta.IsForeignKey = False
            colvarFk_TipoEmenta.IsReadOnly = False
            schema.Columns.Add(colvarFk_TipoEmenta)

            Dim colvarFk_TipoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_TipoPrato.ColumnName = "FK_TipoPrato"
            colvarFk_TipoPrato.DataType = DbType.Int32
            colvarFk_TipoPrato.MaxLength = 0
            colvarFk_TipoPrato.AutoIncrement = False
            colvarFk_TipoPrato.IsNullable = True
            colvarFk_TipoPrato.IsPrimaryKey = False
            colvarFk_TipoPrato.IsForeignKey = False
            colvarFk_TipoPrato.IsReadOnly = False
            schema.Columns.Add(colvarFk_TipoPrato)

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
            ' The two audit name columns are non-Unicode strings capped at 50 characters.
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

            ' Setting BaseSchema is what stops the Schema property from rebuilding it, and
            ' registering it with the provider under the table name lets later queries look it up.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_TipoEmentaTipoPrato", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns an unfiltered Query over this table, built from the shared schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_TipoEmentaTipoPrato")> _
    Public Property Pk_TipoEmentaTipoPrato() As Integer
        Get
            ' The key column is not nullable, so it is read directly as Integer with no substitute
            ' value.
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoEmentaTipoPrato)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoEmentaTipoPrato, value)
        End Set
    End Property

    <XmlAttribute("Fk_TipoEmenta")> _
    Public Property Fk_TipoEmenta() As Integer
        Get
            ' A null FK_TipoEmenta reads as 0, so a stored 0 cannot be told apart from null here;
            ' Fk_TipoEmentaHasValue makes that distinction.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEmenta), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoEmenta, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes a database null; setting True only fills a null column with 0 and
    ''' leaves an existing value alone, so 7 stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoEmentaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEmenta) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoEmenta, Nothing)
            Else
                If value And Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEmenta) Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoEmenta, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_TipoPrato")> _
    Public Property Fk_TipoPrato() As Integer
        Get
            ' Uses the same null-to-0 reading as Fk_TipoEmenta.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoPrato), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoPrato, value)
        End Set
    End Property

    ''' <summary>
    ''' Behaves like Fk_TipoEmentaHasValue, but for FK_TipoPrato.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoPratoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoPrato) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoPrato, Nothing)
            Else
                If value And Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoPrato) Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoPrato, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1 January 1900; the column is fetched twice, once for the
            ' test and once for the value.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.CreatedOn))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores 1 January 1900, the same value the getter reports for
    ''' null, so reading CreatedOn gives the same result before and after.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Strings need no substitute, so a null column comes back as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Uses the same 1900 substitution as CreatedOn.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of DateTime?)(Columns.ModifiedOn))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows CreatedOnHasValue, storing 1 January 1900 when set True on a null column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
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

#End Region

#Region "ForeignKey Properties"

#End Region


#Region "Utility Methods"

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed accessor returns a schema column by position, so these indexes must match the Add
    ''' order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TipoEmentaTipoPratoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoEmentaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoPratoColumn() As TableSchema.TableColumn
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
    ''' <summary>
    ''' Holds the database column names that every property getter and setter uses as keys into the
    ''' record's values.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_TipoEmentaTipoPrato As String = "PK_TipoEmentaTipoPrato"
        Public Shared Fk_TipoEmenta As String = "FK_TipoEmenta"
        Public Shared Fk_TipoPrato As String = "FK_TipoPrato"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region

    ''' <summary>
    ''' Insert a record, specifying all values except the primary key values.
    ''' </summary>
    Public Shared Sub Insert(varFk_TipoEmenta As Integer, varFk_TipoPrato As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The parameterless constructor marks the item new, so Save inserts it and the database
        ' assigns the key.
        Dim item As New TipoEmentaTipoPrato

        item.Fk_TipoEmenta = varFk_TipoEmenta
        item.Fk_TipoPrato = varFk_TipoPrato
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' The name passed to Save comes from the web request's user when there is an HTTP context,
        ' and from the thread's principal otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Update a record.
    ''' </summary>
    Public Shared Sub Update(varPk_TipoEmentaTipoPrato As Integer, varFk_TipoEmenta As Integer, varFk_TipoPrato As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The row is not loaded first, so every column, including CreatedOn and CreatedBy, is
        ' overwritten with the values passed in.
        Dim item As New TipoEmentaTipoPrato

        item.Pk_TipoEmentaTipoPrato = varPk_TipoEmentaTipoPrato
        item.Fk_TipoEmenta = varFk_TipoEmenta
        item.Fk_TipoPrato = varFk_TipoPrato
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save treat the item as the existing row identified by
        ' varPk_TipoEmentaTipoPrato rather than inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


End Class
End Namespace
