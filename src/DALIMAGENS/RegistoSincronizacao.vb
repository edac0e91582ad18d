' Maps a row of the dbo.RegistoSincronizacao table, reached through the SubSonicProviderImagens
' data provider, onto a SubSonic ActiveRecord object. The table schema is built in code once and
' kept in the shared BaseSchema. Each constructor, Schema and CreateQuery go through SetSQLProps,
' so the schema exists before any column is touched. Typed properties read and write values with
' GetColumnValue and SetColumnValue, keyed by the names in the Columns structure. The shared
' Insert and Update methods fill a fresh instance and save it under the name of the current web
' user or, outside a web request, the thread principal.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the RegistoSincronizacao table.
''' </summary>
<Serializable>
Public Class RegistoSincronizacao
    Inherits ActiveRecord(Of RegistoSincronizacao)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved row. The schema is ensured first so SetDefaults has columns to fill, then
    ''' MarkNew flags the object so that a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. True applies the
    ''' database column defaults through ForceDefaults, False leaves the columns without defaults,
    ''' and in both cases the object is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are set before LoadByKey, so the loaded
    ''' values replace them rather than the other way round.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by comparing the named column with the value. Take the name from Columns so that
    ''' it matches a ColumnName in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared even though the constructors call it through Me. It only ensures the schema, and
    ''' repeat calls build nothing while IsSchemaInitialized is true.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access, so shared callers such as CreateQuery and the column
    ''' accessors work before any instance has been created.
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
    ''' Columns are added in a fixed order that the index-based accessors depend on, from Columns(0)
    ''' for the key to Columns(6) for ModifiedBy. Adding or moving a column here shifts every
    ''' accessor after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("RegistoSincronizacao", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            Dim colvarPkRegostpSincronizacao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The key is an auto-increment integer, so Insert leaves it to the database and only
            ' Update assigns it, to choose which row to write.
            colvarPkRegostpSincronizacao.ColumnName = "PK_RegostpSincronizacao"
            colvarPkRegostpSincronizacao.DataType = DbType.Int32
            colvarPkRegostpSincronizacao.MaxLength = 0
            colvarPkRegostpSincronizacao.AutoIncrement = True
            colvarPkRegostpSincronizacao.IsNullable = False
            colvarPkRegostpSincronizacao.IsPrimaryKey = True
            colvarPkRegostpSincronizacao.IsForeignKey = False
            colvarPkRegostpSincronizacao.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkRegostpSincronizacao)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDescricao.ColumnName = "Descricao"
            ' AnsiString is the non-Unicode string type, and MaxLength caps Descricao at 255
            ' characters. The two audit name columns below are capped at 50.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarDescricao)

            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarData.ColumnName = "Data"
            ' Every column apart from the key is nullable. The DateTime properties hide a null
            ' behind 1900-01-01 and report the null state through their HasValue companions.
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            tblSchema.Columns.Add(colvarData)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            ' Assigned to BaseSchema before it is registered, so Schema returns this table from
            ' then on without building it again.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("RegistoSincronizacao", tblSchema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The XML attribute names follow the property names, so a serialized object shows
    ''' Pk_RegostpSincronizacao even though the database column is spelled PK_RegostpSincronizacao.
    ''' </summary>
    <XmlAttribute("Pk_RegostpSincronizacao")>
    Public Property Pk_RegostpSincronizacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RegostpSincronizacao)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_RegostpSincronizacao, value)
        End Set
    End Property

    <XmlAttribute("Descricao")>
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("Data")>
    Public Property Data() As DateTime
        Get
            ' A null Data reads as 1900-01-01, so a stored 1900-01-01 and a null look the same
            ' here. DataHasValue tells them apart.
            Return If(GetColumnValue(Of DateTime?)(Columns.Data), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML. It only reports and changes whether Data is null.
    ''' </summary>
    <XmlIgnore>
    Public Property DataHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.Data) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            ' False stores null. True stores 1900-01-01 only when Data is null and leaves an
            ' existing date alone. Example: with Data null, setting True makes Data read
            ' 1900-01-01 and DataHasValue read True, while a row already holding a date keeps it.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
            If Not value Then
                SetColumnValue(Columns.Data, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            ' Same mapping as Data: a null CreatedOn reads as 1900-01-01, and CreatedOnHasValue
            ' gives the real null state.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property CreatedOnHasValue() As [Boolean]
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' Same rules as DataHasValue: False clears CreatedOn to null, and True fills only a
            ' null with 1900-01-01.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            ' A null ModifiedOn likewise reads as 1900-01-01. Check ModifiedOnHasValue for the
            ' real state.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property ModifiedOnHasValue() As [Boolean]
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False clears ModifiedOn to null. True writes 1900-01-01 only over a null.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Mixin helpers"

    'No Mixins defined for this object.
#End Region

#Region "ActiveRecord Support"

#Region "Inserts/Updates"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varDescricao As String, varData As DateTime, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The parameterless constructor marks the item new, so Save inserts a row, and the key is
        ' never assigned here.
        Dim item As RegistoSincronizacao = New RegistoSincronizacao()

        item.Descricao = varDescricao
        ' The date arguments go through the DateTime setters, so this method always stores Data,
        ' CreatedOn and ModifiedOn as non-null values.
        item.Data = varData
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' The user name handed to Save comes from the running web request when there is one,
        ' otherwise from the current thread principal, so the method can also be called outside
        ' ASP.NET.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else

            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_RegostpSincronizacao As Integer, varDescricao As String, varData As DateTime, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The existing row is never read. A new instance is filled with every passed value,
        ' including the key, and then switched from insert to update.
        Dim item As RegistoSincronizacao = New RegistoSincronizacao()

        item.Pk_RegostpSincronizacao = varPk_RegostpSincronizacao
        item.Descricao = varDescricao
        item.Data = varData
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Must follow the constructor, which marked the object new. Without it, Save would insert
        ' a new row instead of writing the one with this key.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else

            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Typed Accessors"

    ''' <summary>
    ''' Index 0 is the first column added in GetTableSchema, and each accessor below depends on that
    ''' order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RegostpSincronizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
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

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names used as keys for GetColumnValue and SetColumnValue. Each value matches a
    ''' ColumnName set in GetTableSchema and must be kept in step with it.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        ''' <summary>
        ''' The value follows the database spelling PK_, not the property's Pk_.
        ''' </summary>
        Public Shared Pk_RegostpSincronizacao As String = "PK_RegostpSincronizacao"
        Public Shared Descricao As String = "Descricao"
        Public Shared Data As String = "Data"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure


#End Region

End Class
End Namespace
