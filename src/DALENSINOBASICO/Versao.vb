' Maps the D_Versao table onto a SubSonic ActiveRecord. The table holds a version string, an
' FK_Escola value, and creation and modification stamps. The file also gives Versao and
' VersaoCadernetum rows collection types that can filter their loaded items in memory. Versao
' builds and registers its schema once through SetSQLProps, and its constructors and CreateQuery
' rely on that schema. Its typed properties go through the Columns name strings, and the shared
' Insert and Update helpers save a freshly filled instance. Nullable columns appear as plain
' values with a fallback, each paired with a HasValue property that reports or clears NULL. Filter
' checks each item against the where clauses and removes any whose property value does not equal
' the clause value.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Controller class for D_Versao
''' </summary>
<System.Serializable()> _
Public Class VersaoCollection
    Inherits ActiveList(Of Versao, VersaoCollection)

    ''' <summary>
    ''' Applies the collection's where clauses to the items already in memory and returns the same
    ''' collection, now narrowed.
    ''' </summary>
    Public Function Filter() As VersaoCollection
        Dim i As Integer

        ' Walks from the last index down, so removing the current item never shifts the indices
        ' still to be visited; with three items, removing index 2 leaves indices 1 and 0 where
        ' they were.
        For i = Me.Count - 1 To 0 Step -1
            Dim item As Versao = Me(i)

            ' An item is kept only if it passes every clause; the first clause it fails removes
            ' it.
            For Each col In Me.wheres
                Dim toRemove = False
                ' The property is looked up by the where clause's column name, ignoring case,
                ' and its current value is compared.
                Dim p As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                ' A column named like its class, such as Versao, is the property VersaoX.
                If p Is Nothing Then p = item.GetType().GetProperty(col.ColumnName & "X", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If p.CanRead Then
                    Dim c = p.GetValue(item, Nothing)

                    ' Only Equals is evaluated; any other comparison leaves toRemove False, so
                    ' such clauses never remove an item.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares both value and boxed type, so an Integer
                            ' property of 5 matches an Integer parameter of 5 but not a Long 5 or
                            ' the String "5", and two Nothing values count as equal.
                            If Not Object.Equals(c, col.ParameterValue) Then
                                toRemove = True
                            End If
                    End Select
                End If

                If toRemove Then
                    Me.Remove(item)

                    ' Stops checking the removed item against the remaining clauses.
                    Exit For
                End If
            Next
        Next

        ' Returning Me lets callers chain further calls on the filtered collection.
        Return Me
    End Function
End Class
''' <summary>
''' Controller class for D_Versao
''' </summary>
<System.Serializable()> _
Public Class Versao
    Inherits ActiveRecord(Of Versao)

    ''' <summary>
    ''' Constructs a new instance of the <see cref=" Versao" />class.
    ''' </summary>
    Public Sub New()
        ' The schema must exist before defaults are applied.
        SetSQLProps()
        InitSetDefaults()
        ' Marks the record as unsaved, so Save inserts it.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see  cref="Versao" />class.
    ''' </summary>
    ''' <param name="useDatabaseDefaults">If <c>true</c>, [use database defaults].</param>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Skips SetDefaults; ForceDefaults runs only when useDatabaseDefaults is True.
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Sets the defaults from the database.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see cref=" Versao" /> class.
    ''' </summary>
    ''' <param name="keyID">The key ID.</param>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Loads the row whose PK_Versao equals keyID.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see cref=" Versao" /> class.
    ''' </summary>
    ''' <param name="columnName">Name of the column.</param>
    ''' <param name="columnValue">The column value.</param>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Loads the row whose columnName column equals columnValue.
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first access, so shared callers need no instance.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Builds and registers the schema only once for this type.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_Versao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkVersao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkVersao.ColumnName = "PK_Versao"
            colvarPkVersao.DataType = DbType.Int32
            colvarPkVersao.MaxLength = 0
            ' The key is assigned by the database, which is why Insert never sets it.
            colvarPkVersao.AutoIncrement = True
            colvarPkVersao.IsNullable = False
            colvarPkVersao.IsPrimaryKey = True
            colvarPkVersao.IsForeignKey = False
            colvarPkVersao.IsReadOnly = False

            ' The order of these Adds fixes positions 0 to 6, which the ...Column properties read
            ' by index.
            schema.Columns.Add(colvarPkVersao)

            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            ' Because FK_Escola allows NULL, its property below is paired with Fk_EscolaHasValue.
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False

            schema.Columns.Add(colvarFkEscola)

            Dim colvarVersao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The column keeps the name Versao while its property and Columns field are VersaoX,
            ' so code that asks for the column by name uses "Versao".
            colvarVersao.ColumnName = "Versao"
            colvarVersao.DataType = DbType.AnsiString
            colvarVersao.MaxLength = 50
            colvarVersao.AutoIncrement = False
            colvarVersao.IsNullable = True
            colvarVersao.IsPrimaryKey = False
            colvarVersao.IsForeignKey = False
            colvarVersao.IsReadOnly = False

            schema.Columns.Add(colvarVersao)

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

            ' Schema checks BaseSchema, and registering the table under "D_Versao" lets provider
            ' queries by that name find these columns.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_Versao", schema)
        End If
    End Sub
    Public Shared Function CreateQuery() As [Query]
        Return New [Query](Schema)
    End Function

    <XmlAttribute("Pk_Versao")> _
    Public Property Pk_Versao() As Integer
        Get
            Return GetColumnValue(Of [Int32])(Columns.Pk_Versao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Versao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A NULL FK_Escola reads as 0, so this getter cannot tell NULL from a stored zero;
            ' Fk_EscolaHasValue makes that distinction.
            Dim value As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Escola)
            If Not value.HasValue Then : Return 0 : Else : Return value.Value : End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' Returns True whenever the column holds a value, including 0.
            If GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Escola) Is Nothing Then : Return False : Else : Return True : End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL; setting True writes 0 only when the column is NULL and
            ' otherwise keeps the stored value.
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Escola) Is Nothing Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("VersaoX")> _
    Public Property VersaoX() As String
        Get
            Return GetColumnValue(Of [String])(Columns.VersaoX)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.VersaoX, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A NULL CreatedOn reads as 1 January 1900; CreatedOnHasValue tells that apart from a
            ' stored date.
            If Not value.HasValue Then : Return New DateTime(1900, 1, 1) : Else : Return value.Value : End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then : Return False : Else : Return True : End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores NULL; True on a NULL column stores 1 January 1900, the same value the
            ' getter falls back to, and leaves an existing date untouched.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of [String])(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Uses the same fallback as CreatedOn, so a NULL reads as 1 January 1900.
            If Not value.HasValue Then : Return New DateTime(1900, 1, 1) : Else : Return value.Value : End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then : Return False : Else : Return True : End If
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rules as CreatedOnHasValue, applied to ModifiedOn.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of [String])(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' The school key and both dates are non-nullable parameters, so an insert through here always
    ''' writes a number to FK_Escola and dates to both stamp columns; only the string columns can
    ''' receive Nothing.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varVersaoX As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As New Versao()

        item.Fk_Escola = varFk_Escola

        item.VersaoX = varVersaoX

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Outside a web request, the thread principal's name is passed to Save instead of the web
        ' user's.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every data column of the row with key varPk_Versao without reading that row
    ''' first, so values that should not change must still be passed in.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Versao As Integer, ByVal varFk_Escola As Integer, ByVal varVersaoX As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As New Versao()

        item.Pk_Versao = varPk_Versao

        item.Fk_Escola = varFk_Escola

        item.VersaoX = varVersaoX

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing the new mark set by the constructor makes Save update the existing row instead
        ' of inserting one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    Public Shared ReadOnly Property Pk_VersaoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is PK_Versao, following the order of the Adds in GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    ''' <summary>
    ''' Index 2 holds the column named Versao.
    ''' </summary>
    Public Shared ReadOnly Property VersaoXColumn() As TableSchema.TableColumn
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

    Public Structure Columns

        ''' <summary>
        ''' A structure needs at least one instance member, and this field meets that rule; the
        ''' shared strings below are what the accessors use.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_Versao As String = "PK_Versao"

        Public Shared Fk_Escola As String = "FK_Escola"

        ''' <summary>
        ''' The key for VersaoX is the table's own column name, Versao.
        ''' </summary>
        Public Shared VersaoX As String = "Versao"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

End Class

''' <summary>
''' Controller class for D_VersaoCadernetum
''' </summary>
<System.Serializable()> _
Public Class VersaoCadernetumCollection
    Inherits ActiveList(Of VersaoCadernetum, VersaoCadernetumCollection)

    ''' <summary>
    ''' Filters in memory the same way as VersaoCollection.Filter, but looks up the property only by
    ''' the exact column name, ignoring case, with no suffixed fallback name.
    ''' </summary>
    Public Function Filter() As VersaoCadernetumCollection
        Dim i As Integer

        ' Runs backwards so removals do not disturb the indices still to be visited.
        For i = Me.Count - 1 To 0 Step -1
            Dim item As VersaoCadernetum = Me(i)

            For Each col In Me.wheres
                Dim toRemove = False
                Dim p As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If p.CanRead Then
                    Dim c = p.GetValue(item, Nothing)

                    ' Only Equals comparisons can mark an item for removal.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(c, col.ParameterValue) Then
                                toRemove = True
                            End If
                    End Select
                End If

                If toRemove Then
                    Me.Remove(item)

                    Exit For
                End If
            Next
        Next

        ' Returns the same collection instance after filtering.
        Return Me
    End Function
End Class
End Namespace
