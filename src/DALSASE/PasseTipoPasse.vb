' Maps rows of the dbo.T_PasseTipoPasse table to objects through SubSonic's ActiveRecord base. A
' single shared table schema is built once, registered with the "SubSonicProviderGallerex"
' provider, and reused by every instance, query and column accessor. Each constructor first makes
' sure that schema exists, then either marks the record new or loads it by key or by a column
' value. Typed properties read and write columns by the names in the Columns structure, turning
' stored nulls into 0 or 1 January 1900, and HasValue companions expose or set the real nullness.
' The shared Insert and Update build a record from their arguments and save it under the current
' web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
'''<summary>
''' This is an ActiveRecord class which wraps the T_PasseTipoPasse table.
'''</summary>
<Serializable()> _
Partial Public Class PasseTipoPasse
    Inherits ActiveRecord(Of PasseTipoPasse)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record with the class's code defaults applied; MarkNew makes a later Save
    ''' insert a row rather than update one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults, so passing False
    ''' leaves every column unset; passing True applies the base class's database-driven defaults
    ''' instead.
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
    ''' InitSetDefaults runs before the load, so any column the loaded row supplies overwrites its
    ''' default.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column to a value; columnName should be one of the strings in the
    ''' Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before touching any column, because column reads and writes
    ''' need the shared schema to exist.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor     "

    ''' <summary>
    ''' Builds the schema on first use, so the shared column accessors and CreateQuery work even
    ''' before any instance has been constructed.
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
    ''' The IsSchemaInitialized guard makes repeat calls do nothing. The order of the Columns.Add
    ''' calls below fixes the indexes 0 to 7 used by the Shared Columns properties, so inserting or
    ''' reordering a column shifts every one of them.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("T_PasseTipoPasse", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkPasseTipoPasse As New TableSchema.TableColumn(schema)
            ' An auto-increment primary key, so the database assigns its value when a row is
            ' inserted.
            colvarPkPasseTipoPasse.ColumnName = "PK_PasseTipoPasse"
            colvarPkPasseTipoPasse.DataType = DbType.Int32
            colvarPkPasseTipoPasse.MaxLength = 0
            colvarPkPasseTipoPasse.AutoIncrement = True
            colvarPkPasseTipoPasse.IsNullable = False
            colvarPkPasseTipoPasse.IsPrimaryKey = True
            colvarPkPasseTipoPasse.IsForeignKey = False
            colvarPkPasseTipoPasse.IsReadOnly = False
            schema.Columns.Add(colvarPkPasseTipoPasse)

            ' Nullable Int32 flagged as not a foreign key in this schema; its nullness is read and
            ' set through Fk_PasseHasValue.
            Dim colvarFkPasse As New TableSchema.TableColumn(schema)
            colvarFkPasse.ColumnName = "FK_Passe"
            colvarFkPasse.DataType = DbType.Int32
            colvarFkPasse.MaxLength = 0
            colvarFkPasse.AutoIncrement = False
            colvarFkPasse.IsNullable = True
            colvarFkPasse.IsPrimaryKey = False
            colvarFkPasse.IsForeignKey = False
            colvarFkPasse.IsReadOnly = False
            schema.Columns.Add(colvarFkPasse)

            Dim colvarFkTipoPasse As New TableSchema.TableColumn(schema)
            colvarFkTipoPasse.ColumnName = "FK_TipoPasse"
            colvarFkTipoPasse.DataType = DbType.Int32
            colvarFkTipoPasse.MaxLength = 0
            colvarFkTipoPasse.AutoIncrement = False
            colvarFkTipoPasse.IsNullable = True
            colvarFkTipoPasse.IsPrimaryKey = False
            colvarFkTipoPasse.IsForeignKey = False
            colvarFkTipoPasse.IsReadOnly = False
            schema.Columns.Add(colvarFkTipoPasse)

            ' AnsiString is non-Unicode text, limited here to 50 characters; the same applies to
            ' CreatedBy and ModifiedBy.
            Dim colvarNumeroPasse As New TableSchema.TableColumn(schema)
            colvarNumeroPasse.ColumnName = "NumeroPasse"
            colvarNumeroPasse.DataType = DbType.AnsiString
            colvarNumeroPasse.MaxLength = 50
            colvarNumeroPasse.AutoIncrement = False
            colvarNumeroPasse.IsNullable = True
            colvarNumeroPasse.IsPrimaryKey = False
            colvarNumeroPasse.IsForeignKey = False
            colvarNumeroPasse.IsReadOnly = False
            schema.Columns.Add(colvarNumeroPasse)

            ' All four audit columns are nullable; the date ones read as 1 January 1900 when null.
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

            ' BaseSchema is set before registration, so the Schema property stops rebuilding from
            ' this point on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_PasseTipoPasse", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Goes through the Schema property, so calling this first also builds the schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Setting this key and then clearing IsNew is how Update targets an existing row.
    ''' </summary>
    <XmlAttribute("Pk_PasseTipoPasse")> _
    Public Property Pk_PasseTipoPasse() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PasseTipoPasse)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PasseTipoPasse, value)
        End Set
    End Property

    <XmlAttribute("Fk_Passe")> _
    Public Property Fk_Passe() As Integer
        Get
            ' A null FK_Passe reads as 0, so a stored 0 and a null look the same here; check
            ' Fk_PasseHasValue to tell them apart.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Passe)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Passe, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML. Setting False stores null, while setting True writes 0 only when the column
    ''' is currently null. For example, null becomes 0, but 7 stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PasseHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Fk_Passe) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Passe)
            If Not value Then
                SetColumnValue(Columns.Fk_Passe, Nothing)
            Else
                ' value is already True in this branch, so the test comes down to current Is
                ' Nothing.
                If value And current Is Nothing Then
                    SetColumnValue(Columns.Fk_Passe, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_TipoPasse")> _
    Public Property Fk_TipoPasse() As Integer
        Get
            ' Null maps to 0, exactly as in Fk_Passe.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoPasse)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoPasse, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Fk_PasseHasValue: False stores null, and True fills in 0 only when the column
    ''' is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoPasseHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Fk_TipoPasse) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoPasse)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoPasse, Nothing)
            Else
                If value And current Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoPasse, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("NumeroPasse")> _
    Public Property NumeroPasse() As String
        Get
            ' String columns pass null through unchanged, with no sentinel value.
            Return GetColumnValue(Of String)(Columns.NumeroPasse)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroPasse, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim stored As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not stored.HasValue Then
                ' 1 January 1900 stands in for a null CreatedOn, so a real value on that date
                ' cannot be told apart from null without CreatedOnHasValue.
                result = New DateTime(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And current Is Nothing Then
                    ' Forcing a value onto a null date writes the same 1 January 1900 sentinel
                    ' that the getter returns for null.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            Dim stored As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not stored.HasValue Then
                ' ModifiedOn uses the same 1 January 1900 null sentinel as CreatedOn.
                result = New DateTime(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as CreatedOnHasValue: False stores null, and True writes 1 January 1900 only when
    ''' the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And current Is Nothing Then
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

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column-name strings that every property accessor passes to GetColumnValue and
    ''' SetColumnValue.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A VB Structure needs at least one instance member; this field stores nothing the class
        ''' uses.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Each value equals the ColumnName set in GetTableSchema, including its PK_/FK_ casing.
        ''' </summary>
        Public Shared Pk_PasseTipoPasse As String = "PK_PasseTipoPasse"
        Public Shared Fk_Passe As String = "FK_Passe"
        Public Shared Fk_TipoPasse As String = "FK_TipoPasse"
        Public Shared NumeroPasse As String = "NumeroPasse"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region

#Region "Methods"
    ''' <summary>
    ''' The record starts from the parameterless constructor's defaults, and then all seven columns
    ''' are overwritten. As a result, a null foreign key or date cannot be inserted this way; 0 is
    ''' stored as 0, not as null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Passe As Integer, ByVal varFk_TipoPasse As Integer, ByVal varNumeroPasse As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New PasseTipoPasse()

        item.Fk_Passe = varFk_Passe

        item.Fk_TipoPasse = varFk_TipoPasse

        item.NumeroPasse = varNumeroPasse

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Uses the web request's user when running under ASP.NET, and otherwise the thread's
        ' principal, such as in a service or console host.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The record is built fresh rather than loaded from the database. Every column, including
    ''' CreatedOn and CreatedBy, is written from the arguments, so the caller must pass the current
    ''' values of any column it does not mean to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PasseTipoPasse As Integer, ByVal varFk_Passe As Integer, ByVal varFk_TipoPasse As Integer, ByVal varNumeroPasse As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New PasseTipoPasse()

        item.Pk_PasseTipoPasse = varPk_PasseTipoPasse

        item.Fk_Passe = varFk_Passe

        item.Fk_TipoPasse = varFk_TipoPasse

        item.NumeroPasse = varNumeroPasse

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Without this line the fresh object would still count as new, and Save would insert a
        ' duplicate row instead of updating the one with this key.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Shared Columns"

    ''' <summary>
    ''' Each of these accessors looks up its column by position in the order GetTableSchema adds
    ''' them; for example, index 3 is NumeroPasse and index 7 is ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PasseTipoPasseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PasseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoPasseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroPasseColumn() As TableSchema.TableColumn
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
End Class
End Namespace
