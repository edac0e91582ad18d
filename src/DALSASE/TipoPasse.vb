' Maps one database table to a typed record class and a matching list class through the SubSonic
' ActiveRecord and ActiveList base types. Every constructor first makes sure the shared table
' schema exists, then applies defaults or loads a row. The order in which the schema adds its
' columns is what the typed column accessors index into. The string names in Columns are the keys
' every property getter and setter passes to the base class. Nullable integer and date columns
' appear as non-nullable values with fallbacks, each paired with a HasValue flag that tells a
' stored value from a missing one, and static Insert and Update write a full row in one call under
' the current user's name.
Option Infer On
Option Strict On
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the TipoPasse class.
''' </summary>
<Serializable()>
Partial Public Class TipoPasseCollection
    Inherits ActiveList(Of TipoPasse, TipoPasseCollection)

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the T_TipoPasse table.
''' </summary>
<Serializable()>
Partial Public Class TipoPasse
    Inherits ActiveRecord(Of TipoPasse)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The schema is ensured before anything else, then defaults are
    ''' applied and the record is marked new, so a later Save takes the insert path; the static
    ''' Insert method relies on this.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. Passing True applies
    ''' ForceDefaults instead, and passing False leaves the columns as the base class created them;
    ''' both paths still mark the record as new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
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
    ''' Loads the row whose primary key equals keyID; defaults are applied before the load runs, not
    ''' after it.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a record by matching one column to a value; columnName is expected to be one of the
    ''' names held in Columns, for example Columns.Descricao.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

    ''' <summary>
    ''' Shared because the schema belongs to the type rather than to an instance; it runs on every
    ''' construction, so GetTableSchema must return quickly once the schema is built.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#Region "Schema Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get

            ' This lazy check lets callers read Schema before any instance exists, which
            ' CreateQuery and the typed column accessors depend on.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema

        End Get
    End Property

    Private Shared Sub GetTableSchema()

        ' Once the schema is initialised the whole block is skipped, so repeated constructor calls
        ' neither rebuild the definition nor register it with the provider again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("T_TipoPasse", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The table name and the provider name "SubSonicProviderGallerex" used here must match the
            ' AddSchema call at the end of this block.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkTipoPasse As New TableSchema.TableColumn(schema)
            ' The order of the Columns.Add calls below fixes each column's index: PK_TipoPasse is
            ' 0 and ModifiedBy is 6, matching the Typed Columns accessors, so adding or reordering
            ' a column means renumbering those accessors as well.
            colvarPkTipoPasse.ColumnName = "PK_TipoPasse"
            colvarPkTipoPasse.DataType = DbType.Int32
            colvarPkTipoPasse.MaxLength = 0
            ' The key is marked as auto-incremented; Insert leaves Pk_TipoPasse unassigned and
            ' lets the database supply it.
            colvarPkTipoPasse.AutoIncrement = True
            colvarPkTipoPasse.IsNullable = False
            colvarPkTipoPasse.IsPrimaryKey = True
            colvarPkTipoPasse.IsForeignKey = False
            colvarPkTipoPasse.IsReadOnly = False
            schema.Columns.Add(colvarPkTipoPasse)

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

            Dim colvarDescricao As New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            ' AnsiString with MaxLength 50 describes a non-Unicode text column of at most 50
            ' characters; CreatedBy and ModifiedBy use the same shape.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 50
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)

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

            ' BaseSchema is the shared field that Schema returns; once it is set, the lazy check
            ' in Schema stops calling SetSQLProps.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_TipoPasse", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Going through Schema builds the table definition if needed, so a query can be created before
    ''' any TipoPasse has been constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The key is read as a plain Integer with no null fallback, unlike the nullable columns below.
    ''' </summary>
    <XmlAttribute("Pk_TipoPasse")>
    Public Property Pk_TipoPasse As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoPasse)
        End Get

        Set(value As Integer)
            SetColumnValue(Columns.Pk_TipoPasse, value)
        End Set
    End Property

    <XmlAttribute("Tipo")>
    Public Property Tipo As Integer
        Get
            ' A null Tipo reads as 0, so a stored 0 and a missing value look the same here;
            ' TipoHasValue is the way to tell them apart.
            Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)

            Return If(tmpval, 0)

        End Get

        Set(value As Integer)
            SetColumnValue(Columns.Tipo, value)

        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of serialized XML, so only the Tipo attribute itself is
    ''' written.
    ''' </summary>
    <XmlIgnore()>
    Public Property TipoHasValue As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Tipo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get

        Set(value As Boolean)
            ' Setting False stores Nothing in the column. Setting True stores 0 only when the
            ' column is currently null, so an existing value such as 7 stays 7.
            Dim bln = GetColumnValue(Of Integer?)(Columns.Tipo)
            If Not value Then
                SetColumnValue(Columns.Tipo, Nothing)
            Else
                If value And (bln Is Nothing) Then SetColumnValue(Columns.Tipo, 0)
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
    Public Property CreatedOn As Date
        Get
            Dim tmpval As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)

            ' A null CreatedOn reads as 1 January 1900; CreatedOnHasValue separates that fallback
            ' from a real stored date.
            Return If(tmpval, New Date(1900, 1, 1))

        End Get

        Set(value As Date)
            SetColumnValue(Columns.CreatedOn, value)

        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get

        Set(value As Boolean)
            ' Same rule as TipoHasValue, with 1 January 1900 as the value placed in a null column
            ' when the flag is set to True.
            Dim bln = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And (bln Is Nothing) Then SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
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
    Public Property ModifiedOn As Date
        Get
            Dim tmpval As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)

            Return If(tmpval, New Date(1900, 1, 1))

        End Get

        Set(value As Date)
            SetColumnValue(Columns.ModifiedOn, value)

        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get

        Set(value As Boolean)
            ' Setting False clears ModifiedOn to null; setting True fills only a null column, with
            ' 1 January 1900, and never overwrites a stored date.
            Dim bln = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And (bln Is Nothing) Then SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

#Region "Methods"

#Region "Insert or Update"

    ''' <summary>
    ''' Builds a fresh record, which its constructor marks as new, copies every non-key column from
    ''' the arguments and saves it. All six values are written exactly as passed, audit columns
    ''' included.
    ''' </summary>
    Public Shared Sub Insert(varTipo As Integer, varDescricao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)

        Dim newTipoPasse As New TipoPasse()

        newTipoPasse.Tipo = varTipo
        newTipoPasse.Descricao = varDescricao
        newTipoPasse.CreatedOn = varCreatedOn
        newTipoPasse.CreatedBy = varCreatedBy
        newTipoPasse.ModifiedOn = varModifiedOn
        newTipoPasse.ModifiedBy = varModifiedBy
        ' The user name handed to Save comes from the web request's user when a request is in
        ' progress, otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            newTipoPasse.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            newTipoPasse.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row keyed by varPk_TipoPasse without loading it first, so the
    ''' caller must supply all values and each column receives exactly what is passed.
    ''' </summary>
    Public Shared Sub Update(varPk_TipoPasse As Integer, varTipo As Integer, varDescricao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        Dim updateTipoPasse As New TipoPasse()

        updateTipoPasse.Pk_TipoPasse = varPk_TipoPasse
        updateTipoPasse.Tipo = varTipo
        updateTipoPasse.Descricao = varDescricao
        updateTipoPasse.CreatedOn = varCreatedOn
        updateTipoPasse.CreatedBy = varCreatedBy
        updateTipoPasse.ModifiedOn = varModifiedOn
        updateTipoPasse.ModifiedBy = varModifiedBy
        ' The constructor marked this instance as new; resetting IsNew to False makes Save treat
        ' it as the existing row identified by the key set above, instead of inserting a second
        ' row.
        updateTipoPasse.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            updateTipoPasse.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            updateTipoPasse.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_TipoPasseColumn As TableSchema.TableColumn
        Get
            ' Index 0 is the first column added in GetTableSchema; every accessor in this region
            ' depends on that Add order.
            Return Schema.Columns(0)
        End Get

    End Property

    Public Shared ReadOnly Property TipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get

    End Property

    Public Shared ReadOnly Property DescricaoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get

    End Property

    Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get

    End Property

    Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get

    End Property

    Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get

    End Property

    Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get

    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' The shared fields hold the column names passed to GetColumnValue and SetColumnValue and must
    ''' equal the ColumnName values in GetTableSchema; for example, Pk_TipoPasse holds
    ''' "PK_TipoPasse". They are Shared fields rather than constants, so reassigning one at run time
    ''' would change which column every matching property uses.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_TipoPasse As String = "PK_TipoPasse"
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
