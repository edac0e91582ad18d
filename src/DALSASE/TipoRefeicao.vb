' Maps a database table to a typed record class and a list class through SubSonic's ActiveRecord
' and ActiveList, and gives the list an in-memory equality filter. Each constructor ensures the
' shared schema exists before applying defaults or loading a row; the order in which that schema
' adds its columns decides the indexes the typed column accessors return. The table is registered
' under R_TipoReficao and its key column is PK_TipoReficao, while the properties use the Refeicao
' spelling, and the constants in Columns hold the database spelling that links the two. Nullable
' columns read with fallbacks and HasValue flags, and static Insert and Update save a whole row
' under the current user's name.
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
''' Strongly-typed collection for the TipoRefeicao class.
''' </summary>
<Serializable()>
Partial Public Class TipoRefeicaoCollection
    Inherits ActiveList(Of TipoRefeicao, TipoRefeicaoCollection)

    ''' <summary>
    ''' Changes the collection in place and returns the same instance. Example: with one condition
    ''' Tipo equals 2 and items whose Tipo values are 2, 5, 2, only the item with 5 is removed; with
    ''' no conditions every item stays.
    ''' </summary>
    Public Function Filter() As TipoRefeicaoCollection
        ' Iterating from the end keeps indexes of unvisited items stable when the current one is
        ' removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoRefeicao = Me(i)
            ' Each item is checked against every condition until one fails; after removal, Exit
            ' For moves on to the next index.
            For Each Where As Where In wheres
                Dim remove As Boolean = False
                ' The condition's ColumnName is matched against property names ignoring case, so a
                ' column name such as PK_TipoRefeicao finds its property.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    ' Only the Equals comparison is evaluated; conditions using any other
                    ' comparison never remove an item.
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals needs matching types as well as equal values, so a
                            ' condition value of type Long never matches the Integer Tipo. A null
                            ' Tipo reads as 0 through the getter, so it matches a condition value
                            ' of 0.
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
''' This is an ActiveRecord class which wraps the R_TipoReficao table.
''' </summary>
<Serializable()>
Partial Public Class TipoRefeicao
    Inherits ActiveRecord(Of TipoRefeicao)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Ensures the schema, applies defaults, and marks the record new so that Save inserts it;
    ''' Insert depends on this.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Never calls SetDefaults; True runs ForceDefaults and False leaves columns as they are, and
    ''' the record is marked new in both cases.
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
    ''' Applies defaults and then loads the row whose key equals keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a single column; columnName should be a database column name, such as the value of
    ''' Columns.Tipo.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

    ''' <summary>
    ''' Called by every constructor and by Schema; the real work happens only while
    ''' IsSchemaInitialized is false.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#Region "Schema Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get

            ' Lets Schema be read before any instance exists, which CreateQuery and the typed
            ' column accessors depend on.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema

        End Get
    End Property

    ''' <summary>
    ''' The DebuggerNonUserCode attribute makes the debugger step over this method instead of into
    ''' it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Shared Sub GetTableSchema()

        ' Skipped once the schema is initialised, so registration with the provider is not
        ' repeated by later constructions.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("R_TipoReficao", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkTipoReficao As New TableSchema.TableColumn(schema)

            ' The column is named PK_TipoReficao; Columns.Pk_TipoRefeicao holds this exact string,
            ' which is how the Pk_TipoRefeicao property reaches it.
            colvarPkTipoReficao.ColumnName = "PK_TipoReficao"
            colvarPkTipoReficao.DataType = DbType.Int32
            colvarPkTipoReficao.MaxLength = 0
            ' Auto-increment primary key: Insert never assigns Pk_TipoRefeicao and leaves it to
            ' the database.
            colvarPkTipoReficao.AutoIncrement = True
            colvarPkTipoReficao.IsNullable = False
            colvarPkTipoReficao.IsPrimaryKey = True
            colvarPkTipoReficao.IsForeignKey = False
            colvarPkTipoReficao.IsReadOnly = False

            ' Add order fixes the indexes: this key is 0 and ModifiedBy is 6, as read by the Typed
            ' Columns accessors, so changing the order means renumbering them.
            schema.Columns.Add(colvarPkTipoReficao)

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

            Dim colvarNomeTipoRefeicao As New TableSchema.TableColumn(schema)

            colvarNomeTipoRefeicao.ColumnName = "NomeTipoRefeicao"
            ' A non-Unicode string limited to 50 characters, the same shape as CreatedBy and
            ' ModifiedBy.
            colvarNomeTipoRefeicao.DataType = DbType.AnsiString
            colvarNomeTipoRefeicao.MaxLength = 50
            colvarNomeTipoRefeicao.AutoIncrement = False
            colvarNomeTipoRefeicao.IsNullable = True
            colvarNomeTipoRefeicao.IsPrimaryKey = False
            colvarNomeTipoRefeicao.IsForeignKey = False
            colvarNomeTipoRefeicao.IsReadOnly = False

            schema.Columns.Add(colvarNomeTipoRefeicao)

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

            ' After BaseSchema is set, the lazy check in Schema no longer rebuilds; the provider
            ' registration makes the table available for queries under R_TipoReficao.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_TipoReficao", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Going through Schema guarantees the definition exists before the query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Bindable marks the property as a data-binding target; the key is read as a plain Integer
    ''' with no null fallback.
    ''' </summary>
    <XmlAttribute("Pk_TipoRefeicao")>
    <Bindable(True)>
    Public Property Pk_TipoRefeicao As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoRefeicao)
        End Get

        Set(value As Integer)
            SetColumnValue(Columns.Pk_TipoRefeicao, value)
        End Set
    End Property

    <XmlAttribute("Tipo")>
    <Bindable(True)>
    Public Property Tipo As Integer
        Get
            Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)

            ' Integer.Parse("0") yields 0, so a null Tipo reads as 0, the same as a stored 0;
            ' TipoHasValue distinguishes the two.
            Return If(tmpval, Integer.Parse("0"))

        End Get

        Set(value As Integer)
            SetColumnValue(Columns.Tipo, value)

        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides the flag from property grids, and XmlIgnore keeps it out of
    ''' serialized XML.
    ''' </summary>
    <XmlIgnore()>
    <Browsable(False)>
    Public Property TipoHasValue As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Tipo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get

        Set(value As Boolean)
            ' False nulls Tipo. True writes 0 only into a null column; a stored value such as 4
            ' stays 4.
            Dim bln = GetColumnValue(Of Integer?)(Columns.Tipo)
            If Not value Then
                SetColumnValue(Columns.Tipo, Nothing)
            Else
                If value And (bln Is Nothing) Then SetColumnValue(Columns.Tipo, Integer.Parse("0"))
            End If

        End Set
    End Property

    <XmlAttribute("NomeTipoRefeicao")>
    <Bindable(True)>
    Public Property NomeTipoRefeicao As String

        Get
            Return GetColumnValue(Of String)(Columns.NomeTipoRefeicao)
        End Get

        Set(value As String)
            SetColumnValue(Columns.NomeTipoRefeicao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    <Bindable(True)>
    Public Property CreatedOn As Date
        Get
            Dim tmpval As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)

            ' The fallback string is parsed on every read of a null CreatedOn and yields 1 January
            ' 1900; CreatedOnHasValue tells it apart from a real date.
            Return If(tmpval, Date.Parse("1900/01/01"))

        End Get

        Set(value As Date)
            SetColumnValue(Columns.CreatedOn, value)

        End Set
    End Property

    <XmlIgnore()>
    <Browsable(False)>
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get

        Set(value As Boolean)
            ' False clears CreatedOn; True fills only a null column, with 1 January 1900, and
            ' keeps any stored date.
            Dim bln = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And (bln Is Nothing) Then SetColumnValue(Columns.CreatedOn, Date.Parse("1900/01/01"))
            End If

        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    <Bindable(True)>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get

        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    <Bindable(True)>
    Public Property ModifiedOn As Date
        Get
            Dim tmpval As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)

            Return If(tmpval, Date.Parse("1900/01/01"))

        End Get

        Set(value As Date)
            SetColumnValue(Columns.ModifiedOn, value)

        End Set
    End Property

    <XmlIgnore()>
    <Browsable(False)>
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get

        Set(value As Boolean)
            ' The same rule applies to ModifiedOn: False stores Nothing, and True replaces only a
            ' null value with 1 January 1900.
            Dim bln = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And (bln Is Nothing) Then SetColumnValue(Columns.ModifiedOn, Date.Parse("1900/01/01"))
            End If

        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    <Bindable(True)>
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
    ''' Creates a record already flagged new by its constructor, copies all six non-key values and
    ''' saves it as a new row whose key the database supplies.
    ''' </summary>
    Public Shared Sub Insert(varTipo As Integer, varNomeTipoRefeicao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)

        Dim newTipoRefeicao As New TipoRefeicao()

        newTipoRefeicao.Tipo = varTipo
        newTipoRefeicao.NomeTipoRefeicao = varNomeTipoRefeicao
        newTipoRefeicao.CreatedOn = varCreatedOn
        newTipoRefeicao.CreatedBy = varCreatedBy
        newTipoRefeicao.ModifiedOn = varModifiedOn
        newTipoRefeicao.ModifiedBy = varModifiedBy
        ' The name passed to Save is the request user's inside a web request and the thread
        ' principal's otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            newTipoRefeicao.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            newTipoRefeicao.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Writes the full row for key varPk_TipoRefeicao without loading it, so every column takes
    ''' exactly the value given here.
    ''' </summary>
    Public Shared Sub Update(varPk_TipoRefeicao As Integer, varTipo As Integer, varNomeTipoRefeicao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        Dim updateTipoRefeicao As New TipoRefeicao()

        updateTipoRefeicao.Pk_TipoRefeicao = varPk_TipoRefeicao
        updateTipoRefeicao.Tipo = varTipo
        updateTipoRefeicao.NomeTipoRefeicao = varNomeTipoRefeicao
        updateTipoRefeicao.CreatedOn = varCreatedOn
        updateTipoRefeicao.CreatedBy = varCreatedBy
        updateTipoRefeicao.ModifiedOn = varModifiedOn
        updateTipoRefeicao.ModifiedBy = varModifiedBy
        ' Turning IsNew off makes Save update the row matched by the key instead of inserting a
        ' new one.
        updateTipoRefeicao.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            updateTipoRefeicao.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            updateTipoRefeicao.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_TipoRefeicaoColumn As TableSchema.TableColumn
        Get
            ' Returns the first column added in GetTableSchema; all seven accessors rely on that
            ' Add order.
            Return Schema.Columns(0)
        End Get

    End Property

    Public Shared ReadOnly Property TipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get

    End Property

    Public Shared ReadOnly Property NomeTipoRefeicaoColumn As TableSchema.TableColumn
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

    Partial Public Structure Columns
        ''' <summary>
        ''' Const values are fixed at compile time. This one holds the database spelling
        ''' PK_TipoReficao, so properties that pass it to GetColumnValue or SetColumnValue address
        ''' the key column as defined in the schema.
        ''' </summary>
        Public Const Pk_TipoRefeicao As String = "PK_TipoReficao"
        Public Const Tipo As String = "Tipo"

    End Structure

#End Region

End Class
End Namespace
