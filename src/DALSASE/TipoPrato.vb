' Maps one database table to a typed record class and a list class built on SubSonic's
' ActiveRecord and ActiveList, and adds an in-memory filter to the list. Constructors build the
' shared table schema once per type before applying defaults or loading a row. The Add order in
' that schema sets the indexes the typed column accessors return, and the names in Columns link
' each property to its column. Filter works on items already loaded, testing each one by
' reflection against the list's where conditions and dropping those that fail an equality test,
' while static Insert and Update save a complete row in one call under the current user's name.
Option Infer On
Option Strict On
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the TipoPrato class.
''' </summary>
<Serializable()>
Partial Public Class TipoPratoCollection
    Inherits ActiveList(Of TipoPrato, TipoPratoCollection)

    ''' <summary>
    ''' Filters in place and returns the same collection, not a copy. Example: items whose Tipo
    ''' values are 1, 2, 1, with a single condition Tipo equals 1, leave the first and third items;
    ''' with no conditions in wheres nothing is removed.
    ''' </summary>
    Public Function Filter() As TipoPratoCollection
        ' Walking from the last index down means removing the current item only shifts items
        ' already visited, so no item is skipped.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoPrato = Me(i)
            ' Conditions are tried in turn. The first condition an item fails removes it, and Exit
            ' For stops further checks on that removed item.
            For Each Where As Where In wheres
                Dim remove As Boolean = False
                ' Each condition's ColumnName is looked up as a property name on the item. The
                ' lookup ignores case, so the name must match the property's spelling apart
                ' from case.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    ' Only Equals comparisons can remove an item; a condition with any other
                    ' comparison type leaves the item in place.
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values, so the condition value must
                            ' have the property's type: a Long 1 never equals an Integer 1.
                            ' Because the getter is used, a null Tipo reads as 0 and matches a
                            ' condition value of 0.
                            If Not Object.Equals(value, Where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the R_TipoPrato table.
''' </summary>
<Serializable()>
Partial Public Class TipoPrato
    Inherits ActiveRecord(Of TipoPrato)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record: the schema is ensured first, then defaults are applied and
    ''' MarkNew flags the record so that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults entirely; True applies ForceDefaults instead and False leaves columns
    ''' untouched, and the record is marked new either way.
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
    ''' Builds the schema, applies defaults, then loads the row with primary key keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column instead of the key; pass a name from Columns, such as
    ''' Columns.NomeTipoPrato, as columnName.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

    ''' <summary>
    ''' Runs on every construction; the work is done only on the first call, because GetTableSchema
    ''' checks IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#Region "Schema Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get

            ' Builds the schema on demand, so static members such as CreateQuery and the typed
            ' column accessors work before any instance is created.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema

        End Get
    End Property

    Private Shared Sub GetTableSchema()

        ' When the schema is already initialised the block is skipped, so the table is registered
        ' with the provider only while it is uninitialised.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("R_TipoPrato", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkTipoPrato As New TableSchema.TableColumn(schema)
            ' Columns are added in a fixed order, PK_TipoPrato at index 0 through ModifiedBy at
            ' index 6, and the Typed Columns accessors read them by those indexes, so the two must
            ' change together.
            colvarPkTipoPrato.ColumnName = "PK_TipoPrato"
            colvarPkTipoPrato.DataType = DbType.Int32
            colvarPkTipoPrato.MaxLength = 0
            ' Marked auto-increment and primary key; Insert leaves Pk_TipoPrato unset so the
            ' database can assign it.
            colvarPkTipoPrato.AutoIncrement = True
            colvarPkTipoPrato.IsNullable = False
            colvarPkTipoPrato.IsPrimaryKey = True
            colvarPkTipoPrato.IsForeignKey = False
            colvarPkTipoPrato.IsReadOnly = False
            schema.Columns.Add(colvarPkTipoPrato)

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

            Dim colvarNomeTipoPrato As New TableSchema.TableColumn(schema)
            colvarNomeTipoPrato.ColumnName = "NomeTipoPrato"
            ' NomeTipoPrato is a non-Unicode string of at most 50 characters, as are the two
            ' user-name audit columns.
            colvarNomeTipoPrato.DataType = DbType.AnsiString
            colvarNomeTipoPrato.MaxLength = 50
            colvarNomeTipoPrato.AutoIncrement = False
            colvarNomeTipoPrato.IsNullable = True
            colvarNomeTipoPrato.IsPrimaryKey = False
            colvarNomeTipoPrato.IsForeignKey = False
            colvarNomeTipoPrato.IsReadOnly = False
            schema.Columns.Add(colvarNomeTipoPrato)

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

            ' Setting BaseSchema is what ends the lazy rebuild in Schema; the provider
            ' registration after it lets queries find R_TipoPrato by name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_TipoPrato", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Reading Schema here guarantees the definition exists before the Query is built over it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Read as a plain Integer; the key column is not nullable, so no fallback is applied.
    ''' </summary>
    <XmlAttribute("Pk_TipoPrato")>
    Public Property Pk_TipoPrato As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoPrato)
        End Get

        Set(value As Integer)
            SetColumnValue(Columns.Pk_TipoPrato, value)
        End Set
    End Property

    <XmlAttribute("Tipo")>
    Public Property Tipo As Integer
        Get
            ' A null Tipo is reported as 0, which cannot be told apart from a stored 0 without
            ' checking TipoHasValue.
            Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)

            Return If(tmpval, 0)

        End Get

        Set(value As Integer)
            SetColumnValue(Columns.Tipo, value)

        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization; only the value attributes are written.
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
            ' False stores Nothing in the column. True writes 0 only when the column is currently
            ' null; a stored value, for example 3, is kept.
            Dim bln = GetColumnValue(Of Integer?)(Columns.Tipo)
            If Not value Then
                SetColumnValue(Columns.Tipo, Nothing)
            Else
                If value And (bln Is Nothing) Then SetColumnValue(Columns.Tipo, 0)
            End If

        End Set
    End Property

    <XmlAttribute("NomeTipoPrato")>
    Public Property NomeTipoPrato As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeTipoPrato)
        End Get

        Set(value As String)
            SetColumnValue(Columns.NomeTipoPrato, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As Date
        Get
            Dim tmpval As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)

            ' A null CreatedOn is returned as 1 January 1900 rather than as an error or Nothing;
            ' CreatedOnHasValue reports whether a real date is stored.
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
            ' Clearing the flag nulls CreatedOn; setting it fills a null column with 1 January
            ' 1900 and leaves any stored date unchanged.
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
            ' Same behaviour for ModifiedOn: False stores Nothing, and True only replaces a null
            ' with 1 January 1900.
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
    ''' Builds a new record through the parameterless constructor, so it is already flagged as new,
    ''' copies the six non-key values and saves it as a new row with a database-generated key.
    ''' </summary>
    Public Shared Sub Insert(varTipo As Integer, varNomeTipoPrato As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)

        Dim newTipoPrato As New TipoPrato()

        newTipoPrato.Tipo = varTipo
        newTipoPrato.NomeTipoPrato = varNomeTipoPrato
        newTipoPrato.CreatedOn = varCreatedOn
        newTipoPrato.CreatedBy = varCreatedBy
        newTipoPrato.ModifiedOn = varModifiedOn
        newTipoPrato.ModifiedBy = varModifiedBy
        ' Save receives the request user's name inside a web request and the thread principal's
        ' name everywhere else.
        If System.Web.HttpContext.Current IsNot Nothing Then
            newTipoPrato.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            newTipoPrato.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all columns of the row with key varPk_TipoPrato in one save without reading the
    ''' row first, so each column ends up with exactly the value passed.
    ''' </summary>
    Public Shared Sub Update(varPk_TipoPrato As Integer, varTipo As Integer, varNomeTipoPrato As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        Dim updateTipoPrato As New TipoPrato()

        updateTipoPrato.Pk_TipoPrato = varPk_TipoPrato
        updateTipoPrato.Tipo = varTipo
        updateTipoPrato.NomeTipoPrato = varNomeTipoPrato
        updateTipoPrato.CreatedOn = varCreatedOn
        updateTipoPrato.CreatedBy = varCreatedBy
        updateTipoPrato.ModifiedOn = varModifiedOn
        updateTipoPrato.ModifiedBy = varModifiedBy
        ' Clearing IsNew turns the save into an update of the row matched by Pk_TipoPrato rather
        ' than an insert.
        updateTipoPrato.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            updateTipoPrato.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            updateTipoPrato.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_TipoPratoColumn As TableSchema.TableColumn
        Get
            ' Index 0 depends on PK_TipoPrato being the first column added in GetTableSchema.
            Return Schema.Columns(0)
        End Get

    End Property

    Public Shared ReadOnly Property TipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get

    End Property

    Public Shared ReadOnly Property NomeTipoPratoColumn As TableSchema.TableColumn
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
    ''' The shared fields give the column-name strings used by every property; each must match a
    ''' ColumnName set in GetTableSchema, such as Pk_TipoPrato holding "PK_TipoPrato". Being Shared
    ''' fields, not constants, they can be reassigned at run time, which would redirect the
    ''' properties that use them.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_TipoPrato As String = "PK_TipoPrato"
        Public Shared Tipo As String = "Tipo"
        Public Shared NomeTipoPrato As String = "NomeTipoPrato"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

End Class
End Namespace
