' Maps the D_AnoEconomicoSaldoInicial table in the dbo schema onto a SubSonic ActiveRecord whose
' rows hold two integer keys, a Double Valor and four audit columns. Each constructor first
' ensures the shared table schema exists, because property access, loading and the Columns-indexed
' accessors all read that one cached schema. Nullable columns are exposed as plain values paired
' with HasValue flags, so a null reads as a fixed fallback value. The shared Insert and Update
' methods fill a record from loose arguments and save it under the current user's name, for use by
' data-source controls.
Imports SubSonic
Imports System.Data.Common
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

''' <summary>
''' This is an ActiveRecord class which wraps the D_AnoEconomicoSaldoInicial table.
''' </summary>
<Serializable()>
Public Class AnoEconomicoSaldoInicial
    Inherits ActiveRecord(Of AnoEconomicoSaldoInicial)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The table schema must exist before the defaults are applied, and
    ''' MarkNew makes the next Save insert a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Creates an unsaved record that takes the database's column defaults when useDatabaseDefaults
    ''' is True. When it is False, no defaults are applied at all, because this overload skips
    ''' InitSetDefaults.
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
    ''' Loads the row whose primary key equals keyID. Defaults are applied first, so they only
    ''' remain on the object if the load does not overwrite them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching a single column name against a value, after the schema is built and
    ''' the defaults are applied.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property route through here, so the table definition is
    ''' built before any column value is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access, which lets shared callers such as CreateQuery and
    ''' the typed column accessors work before any instance has been created.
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
        ' Guarded by the base class's initialised flag, so the column list is built and registered
        ' with the provider only once per type rather than once per instance.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_AnoEconomicoSaldoInicial", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_AnoEconomicoSaldoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_AnoEconomicoSaldoInicial.ColumnName = "PK_AnoEconomicoSaldoInicial"
            colvarPk_AnoEconomicoSaldoInicial.DataType = DbType.Int32
            colvarPk_AnoEconomicoSaldoInicial.MaxLength = 0
            ' The key is generated by the database on insert, so a new record's
            ' Pk_AnoEconomicoSaldoInicial stays unset until the row is saved.
            colvarPk_AnoEconomicoSaldoInicial.AutoIncrement = True
            colvarPk_AnoEconomicoSaldoInicial.IsNullable = False
            colvarPk_AnoEconomicoSaldoInicial.IsPrimaryKey = True
            colvarPk_AnoEconomicoSaldoInicial.IsForeignKey = False
            colvarPk_AnoEconomicoSaldoInicial.IsReadOnly = False
            schema.Columns.Add(colvarPk_AnoEconomicoSaldoInicial)

            ' Despite its FK prefix, this column is declared nullable and not a foreign key, and
            ' the class defines no related-object lookups for it.
            Dim colvarFk_AnoEconomico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_AnoEconomico.ColumnName = "FK_AnoEconomico"
            colvarFk_AnoEconomico.DataType = DbType.Int32
            colvarFk_AnoEconomico.MaxLength = 0
            colvarFk_AnoEconomico.AutoIncrement = False
            colvarFk_AnoEconomico.IsNullable = True
            colvarFk_AnoEconomico.IsPrimaryKey = False
            colvarFk_AnoEconomico.IsForeignKey = False
            colvarFk_AnoEconomico.IsReadOnly = False
            schema.Columns.Add(colvarFk_AnoEconomico)

            Dim colvarFk_Sector As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Sector.ColumnName = "FK_Sector"
            colvarFk_Sector.DataType = DbType.Int32
            colvarFk_Sector.MaxLength = 0
            colvarFk_Sector.AutoIncrement = False
            colvarFk_Sector.IsNullable = True
            colvarFk_Sector.IsPrimaryKey = False
            colvarFk_Sector.IsForeignKey = False
            colvarFk_Sector.IsReadOnly = False
            schema.Columns.Add(colvarFk_Sector)

            Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValor.ColumnName = "Valor"
            ' Valor is stored as a Double, which is why the Valor property and its insert and
            ' update arguments use Double.
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            schema.Columns.Add(colvarValor)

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
            ' Both audit name columns are ANSI strings capped at 50 characters.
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

            ' Registering the schema with the named provider lets queries built elsewhere resolve
            ' this table by name. The order of the Add calls above fixes the indexes 0 to 7 used
            ' by the typed column properties.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("D_AnoEconomicoSaldoInicial", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_AnoEconomicoSaldoInicial")>
    Public Property Pk_AnoEconomicoSaldoInicial() As Integer
        Get
            ' The primary key is read as a plain Integer with no null check, since the column is
            ' declared non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_AnoEconomicoSaldoInicial)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_AnoEconomicoSaldoInicial, value)
        End Set
    End Property

    <XmlAttribute("Fk_AnoEconomico")>
    Public Property Fk_AnoEconomico() As Integer
        Get
            ' A null column makes the getter return False, which converts to the Integer 0.
            ' Callers therefore cannot tell a null apart from a stored 0 without checking
            ' Fk_AnoEconomicoHasValue.
            Dim propValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEconomico)
            If propValue Is Nothing Then
                Return False
            Else
                Return propValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AnoEconomico, value)
        End Set
    End Property

    ''' <summary>
    ''' Not serialised. It reports whether FK_AnoEconomico holds a value, and setting it switches
    ''' the column between null and a value.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_AnoEconomicoHasValue() As Boolean
        Get
            Dim propValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.Fk_AnoEconomico)
            If propValue Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim propValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.Fk_AnoEconomico)
            ' Setting False clears the column to null. Setting True only fills a null with 0 and
            ' leaves an existing value untouched: for example, with FK_AnoEconomico at 7, setting
            ' True keeps 7, while a null becomes 0.
            If value = False Then
                SetColumnValue(Columns.Fk_AnoEconomico, Nothing)
            ElseIf value = True And propValue Is Nothing Then
                SetColumnValue(Columns.Fk_AnoEconomico, 0)
            End If

        End Set
    End Property

    <XmlAttribute("Fk_Sector")>
    Public Property Fk_Sector() As Integer
        Get
            ' Follows the same rule as Fk_AnoEconomico: a null FK_Sector reads as 0, so
            ' Fk_SectorHasValue is the only way to detect the null.
            Dim propValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sector)
            If propValue Is Nothing Then
                Return False
            Else
                Return propValue
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Sector, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Fk_SectorHasValue() As Boolean
        Get
            Dim propValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.Fk_Sector)
            If propValue Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True fills only a null with 0, so an existing
            ' sector number survives a True assignment.
            Dim propValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.Fk_Sector)
            If value = False Then
                SetColumnValue(Columns.Fk_Sector, Nothing)
            ElseIf value = True And propValue Is Nothing Then
                SetColumnValue(Columns.Fk_Sector, 0)
            End If

        End Set
    End Property

    <XmlAttribute("Valor")>
    Public Property Valor() As Double
        Get
            ' A null Valor reads as 0.0, because False converts to a Double zero.
            Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
            If propValue Is Nothing Then
                Return False
            Else
                Return propValue
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ValorHasValue() As Boolean
        Get
            Dim propValue As [Nullable](Of Double) = GetColumnValue(Of [Nullable](Of Double))(Columns.Valor)
            If propValue Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null Valor stores 0, which the getter then returns as 0.0. Setting
            ' True on a non-null Valor does nothing.
            Dim propValue As [Nullable](Of Double) = GetColumnValue(Of [Nullable](Of Double))(Columns.Valor)
            If value = False Then
                SetColumnValue(Columns.Valor, Nothing)
            ElseIf value = True And propValue Is Nothing Then
                SetColumnValue(Columns.Valor, 0)
            End If

        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1 January 1900 rather than raising an error.
            ' CreatedOnHasValue is therefore needed to separate a real date from that fallback.
            Dim propValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If propValue Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return propValue
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim propValue As [Nullable](Of DateTime) = GetColumnValue(Of [Nullable](Of DateTime))(Columns.CreatedOn)
            If propValue Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null column stores the same 1900-01-01 fallback date that the
            ' getter returns for null, so reading the value back gives the same date either way.
            Dim propValue As [Nullable](Of DateTime) = GetColumnValue(Of [Nullable](Of DateTime))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True And propValue Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If

        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            ' The string columns have no HasValue companion, because a null column comes back
            ' directly as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            ' ModifiedOn uses the same 1900-01-01 fallback for null as CreatedOn.
            Dim propValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If propValue Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return propValue
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim propValue As [Nullable](Of DateTime) = GetColumnValue(Of [Nullable](Of DateTime))(Columns.ModifiedOn)
            If propValue Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Setting False nulls ModifiedOn. Setting True only fills a null with the 1900-01-01
            ' date.
            Dim propValue As [Nullable](Of DateTime) = GetColumnValue(Of [Nullable](Of DateTime))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True And propValue Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If

        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
#End Region


#Region "Types Mapping For Lookups"

#End Region

    'No foreign keys for this table

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Builds a new record from the arguments and saves it as an insert, since the parameterless
    ''' constructor marks it new. The key is not accepted as an argument, because the database
    ''' assigns it. Every nullable column receives a concrete value, so none of them is stored as
    ''' null through this path.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_AnoEconomico As Integer, ByVal varFk_Sector As Integer, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New AnoEconomicoSaldoInicial()

        item.Fk_AnoEconomico = varFk_AnoEconomico

        item.Fk_Sector = varFk_Sector

        item.Valor = varValor

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Inside a web request the request user's name is passed to Save. Outside one, the current
        ' thread principal's name is used, so a principal must be present on that thread.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row identified by varPk_AnoEconomicoSaldoInicial, using a
    ''' fresh object and without loading the row first. Any column not passed in cannot be
    ''' preserved.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_AnoEconomicoSaldoInicial As Integer, ByVal varFk_AnoEconomico As Integer, ByVal varFk_Sector As Integer, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New AnoEconomicoSaldoInicial()

        item.Pk_AnoEconomicoSaldoInicial = varPk_AnoEconomicoSaldoInicial

        item.Fk_AnoEconomico = varFk_AnoEconomico

        item.Fk_Sector = varFk_Sector

        item.Valor = varValor

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save issue an update keyed on the primary key instead of an insert.
        ' Without this line, the call would attempt to insert a new row.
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
    ''' These accessors index the schema's column list by position, so they stay correct only while
    ''' the column Add order in GetTableSchema is unchanged.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AnoEconomicoSaldoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoEconomicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_SectorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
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
    ''' Holds the database column names as shared strings used by every property getter and setter.
    ''' Each string must match the ColumnName given in GetTableSchema exactly, or the column value
    ''' lookups will miss.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer
        Public Shared Pk_AnoEconomicoSaldoInicial As String = "PK_AnoEconomicoSaldoInicial"
        Public Shared Fk_AnoEconomico As String = "FK_AnoEconomico"
        Public Shared Fk_Sector As String = "FK_Sector"
        Public Shared Valor As String = "Valor"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure
#End Region

End Class
End Namespace
