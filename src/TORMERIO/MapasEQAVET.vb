' Maps rows of the M_MapasEQAVET table in the dbo schema to MapasEQAVET objects through SubSonic's
' ActiveRecord, with MapasEQAVETCollection as the typed list that can be trimmed in memory. The
' table layout is built once in GetTableSchema, stored in BaseSchema and registered with the
' SubSonicProviderIdentificacao provider. Every constructor, the Schema property, CreateQuery and
' the typed column accessors reach that layout first, so every later read or write depends on it.
' Properties read and write values by the column names held in the Columns structure and turn
' database nulls into fixed defaults, while the paired HasValue properties expose and control the
' null state. Shared Insert and Update fill a fresh record from plain parameters and save it under
' the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.TORMERIO

''' <summary>
''' Strongly-typed collection for the MapasEQAVET class.
''' </summary>
<Serializable()> _
Public Class MapasEQAVETCollection
    Inherits ActiveList(Of MapasEQAVET, MapasEQAVETCollection)

    ''' <summary>
    ''' Trims the list in place to the items that pass every Equals condition in wheres, so the
    ''' conditions act as an AND, and returns the same collection for chaining. A condition with any
    ''' other comparison never removes an item. Values are compared with Object.Equals on the boxed
    ''' property value, so the parameter must have the same runtime type: an Integer property
    ''' holding 2020 matches an Integer 2020 but not a Long 2020.
    ''' </summary>
    Public Function Filter() As MapasEQAVETCollection
        ' Walks from the last index down, so removing an item only shifts items that were already
        ' visited. With Count 0 the body never runs and the empty list is returned unchanged.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As MapasEQAVET = Me(i)
            For Each condition As Where In wheres
                ' The flag is reset for each condition, and one failed condition is enough to drop
                ' the item.
                Dim toRemove As Boolean = False
                ' The condition's ColumnName is looked up as a property name on the item, so the
                ' condition must name the property as the class spells it, ignoring case.
                Dim property2 As Reflection.PropertyInfo = item.[GetType]().GetProperty(condition.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                If property2.CanRead Then
                    ' Nullable columns are read through their typed properties, so a null Ano
                    ' comes back as 0, and a condition of Ano equal to 0 keeps rows whose Ano is
                    ' null as well as rows that store 0.
                    Dim value As Object = property2.GetValue(item, Nothing)
                    Select Case condition.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, condition.ParameterValue) Then
                                toRemove = True
                            End If
                    End Select
                End If

                If toRemove Then
                    Me.Remove(item)
                    ' Leaves the condition loop once the item is gone, so the remaining conditions
                    ' are not checked against an item that is already out of the list.
                    Exit For
                End If
            Next
        Next

        ' Returns Me rather than a copy, so anyone holding a reference to this collection sees the
        ' removed items gone too.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the M_MapasEQAVET table.
''' </summary>
<Serializable()> _
Public Class MapasEQAVET
    Inherits ActiveRecord(Of MapasEQAVET)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates a record meant for insertion. The schema must exist before SetDefaults can apply
    ''' column defaults, and MarkNew makes the next Save issue an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, the defaults come from ForceDefaults. With False, no defaults
    ''' are applied at all, because this path never calls InitSetDefaults.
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
    ''' Loads an existing row by its primary key value once the schema and defaults are in place.
    ''' This path does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where the named database column equals columnValue. The name is a column name
    ''' such as those held in Columns, not a property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the table definition exists before any column value
    ''' is read or set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shadows the base Schema so that callers get this table's definition. Building it on first
    ''' use is what lets the shared typed column accessors and CreateQuery work before any instance
    ''' has been created.
    ''' </summary>
    Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()

        ' The guard makes the definition and the provider registration happen once for the type
        ' rather than on every constructor call.
        If Not IsSchemaInitialized Then

            ' The table is bound to the SubSonicProviderIdentificacao provider, and the schema is
            ' registered under that same provider name at the end, so the two names must stay in
            ' step.
            Dim tableDef As TableSchema.Table = New TableSchema.Table("M_MapasEQAVET", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            tableDef.Columns = New TableSchema.TableColumnCollection()
            tableDef.SchemaName = "dbo"

            ' Columns are added in a fixed order, and the typed column properties read them back
            ' by index, so this order is the contract: PK_MapasEQAVET 0, Ano 1, TipoMapa 2,
            ' Descricao 3, Manual 4, Data 5, Json 6, CreatedOn 7, CreatedBy 8, ModifiedOn 9,
            ' ModifiedBy 10, DeletedOn 11, DeletedBy 12. Adding a column in the middle shifts
            ' every later index.
            Dim colvarPkMapasEQAVET As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarPkMapasEQAVET.ColumnName = "PK_MapasEQAVET"

            colvarPkMapasEQAVET.DataType = DbType.Int32
            colvarPkMapasEQAVET.MaxLength = 0
            ' The key is generated by the database, so Insert never sets it, while Update supplies
            ' it to identify the row.
            colvarPkMapasEQAVET.AutoIncrement = True
            colvarPkMapasEQAVET.IsNullable = False
            colvarPkMapasEQAVET.IsPrimaryKey = True
            colvarPkMapasEQAVET.IsForeignKey = False
            colvarPkMapasEQAVET.IsReadOnly = False
            tableDef.Columns.Add(colvarPkMapasEQAVET)

            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarAno.ColumnName = "Ano"

            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            tableDef.Columns.Add(colvarAno)

            Dim colvarTipoMapa As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarTipoMapa.ColumnName = "TipoMapa"

            colvarTipoMapa.DataType = DbType.Int32
            colvarTipoMapa.MaxLength = 0
            colvarTipoMapa.AutoIncrement = False
            colvarTipoMapa.IsNullable = True
            colvarTipoMapa.IsPrimaryKey = False
            colvarTipoMapa.IsForeignKey = False
            colvarTipoMapa.IsReadOnly = False
            tableDef.Columns.Add(colvarTipoMapa)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDescricao.ColumnName = "Descricao"
            ' Descricao is limited to 500 characters. CreatedBy, ModifiedBy and DeletedBy below
            ' are limited to 250.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 500
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            tableDef.Columns.Add(colvarDescricao)

            ' The colvarDescricao variable is reused here for the Manual column. The Descricao
            ' column object was already added above, so reassigning the variable leaves that
            ' column in the collection unchanged.
            colvarDescricao = New TableSchema.TableColumn(tableDef)
            colvarDescricao.ColumnName = "Manual"

            colvarDescricao.DataType = DbType.Boolean
            colvarDescricao.MaxLength = 0
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            tableDef.Columns.Add(colvarDescricao)

            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarData.ColumnName = "Data"

            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            tableDef.Columns.Add(colvarData)


            ' The same variable is reused once more, for the Json column, after Manual was added.
            colvarDescricao = New TableSchema.TableColumn(tableDef)
            colvarDescricao.ColumnName = "Json"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = -1
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            tableDef.Columns.Add(colvarDescricao)

            Dim colvarDataInicio As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataInicio.ColumnName = "CreatedOn"

            colvarDataInicio.DataType = DbType.DateTime
            colvarDataInicio.MaxLength = 0
            colvarDataInicio.AutoIncrement = False
            colvarDataInicio.IsNullable = True
            colvarDataInicio.IsPrimaryKey = False
            colvarDataInicio.IsForeignKey = False
            colvarDataInicio.IsReadOnly = False
            tableDef.Columns.Add(colvarDataInicio)

            Dim colvarCriouNome As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarCriouNome.ColumnName = "CreatedBy"

            colvarCriouNome.DataType = DbType.AnsiString
            colvarCriouNome.MaxLength = 250
            colvarCriouNome.AutoIncrement = False
            colvarCriouNome.IsNullable = True
            colvarCriouNome.IsPrimaryKey = False
            colvarCriouNome.IsForeignKey = False
            colvarCriouNome.IsReadOnly = False
            tableDef.Columns.Add(colvarCriouNome)

            Dim colvarDataInsert As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataInsert.ColumnName = "ModifiedOn"

            colvarDataInsert.DataType = DbType.DateTime
            colvarDataInsert.MaxLength = 0
            colvarDataInsert.AutoIncrement = False
            colvarDataInsert.IsNullable = True
            colvarDataInsert.IsPrimaryKey = False
            colvarDataInsert.IsForeignKey = False
            colvarDataInsert.IsReadOnly = False
            tableDef.Columns.Add(colvarDataInsert)

            Dim colvarDataInsertMota As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataInsertMota.ColumnName = "ModifiedBy"

            colvarDataInsertMota.DataType = DbType.AnsiString
            colvarDataInsertMota.MaxLength = 250
            colvarDataInsertMota.AutoIncrement = False
            colvarDataInsertMota.IsNullable = True
            colvarDataInsertMota.IsPrimaryKey = False
            colvarDataInsertMota.IsForeignKey = False
            colvarDataInsertMota.IsReadOnly = False
            tableDef.Columns.Add(colvarDataInsertMota)

            Dim colvarDataUpdate As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataUpdate.ColumnName = "DeletedOn"

            colvarDataUpdate.DataType = DbType.DateTime
            colvarDataUpdate.MaxLength = 0
            colvarDataUpdate.AutoIncrement = False
            colvarDataUpdate.IsNullable = True
            colvarDataUpdate.IsPrimaryKey = False
            colvarDataUpdate.IsForeignKey = False
            colvarDataUpdate.IsReadOnly = False
            tableDef.Columns.Add(colvarDataUpdate)

            Dim colvarDataUpdateNome As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataUpdateNome.ColumnName = "DeletedBy"

            colvarDataUpdateNome.DataType = DbType.AnsiString
            colvarDataUpdateNome.MaxLength = 250
            colvarDataUpdateNome.AutoIncrement = False
            colvarDataUpdateNome.IsNullable = True
            colvarDataUpdateNome.IsPrimaryKey = False
            colvarDataUpdateNome.IsForeignKey = False
            colvarDataUpdateNome.IsReadOnly = False
            tableDef.Columns.Add(colvarDataUpdateNome)

            ' The Schema property checks BaseSchema, so after this assignment it stops rebuilding
            ' the definition.
            BaseSchema = tableDef
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("M_MapasEQAVET", tableDef)

        End If

    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query against this table. Reading Schema here builds the definition if no
    ''' instance has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query

        Return New Query(Schema)

    End Function


#End Region

#Region "Props"
    ''' <summary>
    ''' The key is read with no nullable check because its column is not nullable. The XML attribute
    ''' uses the property's spelling, while Columns holds the database spelling PK_MapasEQAVET.
    ''' </summary>
    <XmlAttribute("Pk_MapasEQAVET")> _
    Public Property Pk_MapasEQAVET() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MapasEQAVET)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MapasEQAVET, value)
        End Set
    End Property


    ''' <summary>
    ''' A nullable integer column is exposed as a plain Integer, so a database null reads as 0. Use
    ''' AnoHasValue to tell a null from a stored 0.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If ret.HasValue Then
                Return ret.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    ''' <summary>
    ''' Getting it reports whether Ano is non-null. Setting False writes null. Setting True fills a
    ''' null with 0 and leaves any existing value alone, so setting AnoHasValue to True on a row
    ''' with Ano 2021 keeps 2021.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ano).HasValue) Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                If value And Not ret.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' TipoMapa handles nulls the same way as Ano: a null reads as 0, and TipoMapaHasValue tells
    ''' the two apart.
    ''' </summary>
    <XmlAttribute("TipoMapa")> _
    Public Property TipoMapa() As Integer
        Get
            Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoMapa)
            If ret.HasValue Then
                Return ret.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoMapa, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null TipoMapa stores 0, and setting False stores null, exactly as with
    ''' AnoHasValue.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoMapaHasValue As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.TipoMapa).HasValue) Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoMapa)
            If Not value Then
                SetColumnValue(Columns.TipoMapa, Nothing)
            Else
                If value And Not ret.HasValue Then
                    SetColumnValue(Columns.TipoMapa, 0)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' String columns have no HasValue pair, and the value from GetColumnValue is returned as is,
    ''' so a null column is not turned into a default here.
    ''' </summary>
    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    ''' <summary>
    ''' A null Manual reads as False, and only ManualHasValue tells it apart from a stored False.
    ''' </summary>
    <XmlAttribute("Manual")> _
    Public Property Manual() As Boolean
        Get
            Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Manual)
            If ret.HasValue Then
                Return ret.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Manual, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null Manual stores False. Setting False stores null. An existing True or
    ''' False is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ManualHasValue As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Manual).HasValue) Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Manual)
            If Not value Then
                SetColumnValue(Columns.Manual, Nothing)
            Else
                If value And Not ret.HasValue Then
                    SetColumnValue(Columns.Manual, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Data reads as 1 January 1900. Setting DataHasValue to True on a null row stores that
    ''' same date, after which the column is no longer null and DataHasValue stays True.
    ''' </summary>
    <XmlAttribute("Data")> _
    Public Property Data() As Date
        Get
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.Data)
            If ret.HasValue Then
                Return ret.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    ''' <summary>
    ''' Compare DataHasValue, not the date 1900-01-01, to detect a missing value, because that date
    ''' can also be stored for real.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataHasValue As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Date))(Columns.Data).HasValue) Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.Data)
            If Not value Then
                SetColumnValue(Columns.Data, Nothing)
            Else
                If value And Not ret.HasValue Then
                    SetColumnValue(Columns.Data, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Json has no length limit set in the schema and no null default, so callers get whatever
    ''' GetColumnValue returns.
    ''' </summary>
    <XmlAttribute("Json")> _
    Public Property Json() As String
        Get
            Return GetColumnValue(Of String)(Columns.Json)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Json, value)
        End Set
    End Property


    ''' <summary>
    ''' CreatedOn, ModifiedOn and DeletedOn follow the same pattern as Data: 1 January 1900 is
    ''' returned for null, and the HasValue property reports and controls the null state.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If ret.HasValue Then
                Return ret.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null CreatedOn stores 1 January 1900. Setting False writes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue) Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not ret.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' CreatedBy is a plain string with no default, just like ModifiedBy and DeletedBy.
    ''' </summary>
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
    ''' The getter returns 1 January 1900 for a null ModifiedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If ret.HasValue Then
                Return ret.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' ModifiedOnHasValue follows the same rules as DataHasValue.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue) Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not ret.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

    ''' <summary>
    ''' A null DeletedOn reads as 1 January 1900, so use DeletedOnHasValue to tell a null from a
    ''' stored date.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If ret.HasValue Then
                Return ret.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes null to DeletedOn. Setting True fills a null with 1 January 1900 and
    ''' leaves a stored date alone.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue) Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim ret As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And Not ret.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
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


#Region "De Referenced Tables "

#End Region

#Region "Update and Delete all Associated items"
    'Nothing associated

#End Region

#Region "Delete Methods"


#End Region

#Region "Insert and Update Methods"
    ''' <summary>
    ''' Builds a new record from every non-key column and saves it as an insert, because the default
    ''' constructor marks it new. Each nullable parameter is a plain value type, so every such
    ''' column receives a value: passing 0 for Ano stores 0 rather than null, and a Date parameter
    ''' always stores a date. The save is stamped with the web request's user name when an
    ''' HttpContext exists, and otherwise with the current thread principal's name.
    ''' </summary>
    Public Shared Overloads Sub Insert(ByVal varAno As Integer, ByVal varTipoMapa As Integer, ByVal varDescricao As String, ByVal varManual As Boolean, ByVal varData As Date, ByVal varJson As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        Dim item As New MapasEQAVET()

        item.Ano = varAno
        item.TipoMapa = varTipoMapa
        item.Descricao = varDescricao
        item.Manual = varManual
        item.Data = varData
        item.Json = varJson
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The user name passed to Save comes from HttpContext when running inside a web request.
        ' Outside one, such as in a background thread, Thread.CurrentPrincipal is used instead.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes a full row over the one with the given key. A fresh object is filled with every
    ''' column, including the key, and then saved. Nothing is read from the database first, so the
    ''' caller must pass the current values of any columns meant to stay unchanged. As with Insert,
    ''' nullable columns cannot be set back to null through this method.
    ''' </summary>
    Public Shared Overloads Sub Update(ByVal varPk_MapasEQAVET As Integer, ByVal varAno As Integer, ByVal varTipoMapa As Integer, ByVal varDescricao As String, ByVal varManual As Boolean, ByVal varData As Date, ByVal varJson As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        Dim item As New MapasEQAVET()

        item.Pk_MapasEQAVET = varPk_MapasEQAVET
        item.Ano = varAno
        item.TipoMapa = varTipoMapa
        item.Descricao = varDescricao
        item.Manual = varManual
        item.Data = varData
        item.Json = varJson
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The default constructor called MarkNew. Clearing IsNew makes Save issue an update for
        ' varPk_MapasEQAVET; without it, Save would try to insert a second row.
        item.IsNew = False
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region


#Region "Typed Columns"
    ''' <summary>
    ''' These accessors read columns by position, so each index depends on the order of Columns.Add
    ''' in GetTableSchema. Each one goes through Schema, which builds the definition if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MapasEQAVETColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TipoMapaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property JsonColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
#End Region


#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every property getter and setter. The strings must
    ''' match the ColumnName values in GetTableSchema, or the reads and writes address a column that
    ''' is not in the schema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. This field satisfies
        ''' that rule, and nothing here reads it.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are shared fields rather than constants. Their values repeat, with the same
        ''' casing, the names given to the columns in GetTableSchema.
        ''' </summary>
        Public Shared Pk_MapasEQAVET As String = "PK_MapasEQAVET"
        Public Shared Ano As String = "Ano"
        Public Shared TipoMapa As String = "TipoMapa"
        Public Shared Descricao As String = "Descricao"
        Public Shared Manual As String = "Manual"
        Public Shared Data As String = "Data"
        Public Shared Json As String = "Json"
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
