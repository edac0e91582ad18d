' Maps one row of the D_MotivoNaoSujeitoAvaliacao table (an identity key, a reason text and four
' audit columns) onto a SubSonic ActiveRecord. Every constructor first runs SetSQLProps, which
' builds the table schema once, registers it with the SubSonicProviderEnsinoBasico provider and
' stores it in BaseSchema. The typed column accessors and CreateQuery read that shared schema.
' Properties read and write row values through the names in the Columns structure, and the date
' properties report a database null as 1 January 1900. The shared Insert and Update methods fill a
' fresh instance and save it under the current web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' This is an ActiveRecord class which wraps the D_MotivoNaoSujeitoAvaliacao table.
''' </summary>
<Serializable()> _
Public Class MotivoNaoSujeitoAvaliacao
    Inherits ActiveRecord(Of MotivoNaoSujeitoAvaliacao)

    ''' <summary>
    ''' Builds an unsaved record in three steps: the schema first, then the column defaults, then
    ''' MarkNew so that a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()

    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, defaults are applied only when useDatabaseDefaults is
    ''' True, through ForceDefaults. With False, no default step runs at all.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    ''' <summary>
    ''' Defaults are set before LoadByKey, so values loaded for the row whose key equals keyID come
    ''' after them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column instead of the key. columnName should be one of the Columns names, for
    ''' example Columns.Motivo.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub


    ''' <summary>
    ''' Every constructor calls this first, because loading and property access need the schema in
    ''' place. The guard in GetTableSchema keeps the work to a single build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#Region ".ctors and Default Settings"
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on demand when nothing has been stored yet, so shared callers such as
    ''' CreateQuery and the typed column accessors work before any instance exists.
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
    ''' The IsSchemaInitialized guard makes repeated calls cheap. The column definitions describe
    ''' the database table, so a change there in length, type or nullability has to be repeated
    ''' here.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table
            schemaTable = New TableSchema.Table("D_MotivoNaoSujeitoAvaliacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkMotivoNaoSujeitoAvaliacao As New TableSchema.TableColumn(schemaTable)
            ' Columns are added in a fixed order, and the typed accessors below find them by
            ' position. The key becomes Columns(0), Motivo Columns(1), and so on through
            ' ModifiedBy at Columns(5), so inserting or reordering an Add call shifts every
            ' accessor.
            colvarPkMotivoNaoSujeitoAvaliacao.ColumnName = "PK_MotivoNaoSujeitoAvaliacao"
            colvarPkMotivoNaoSujeitoAvaliacao.DataType = DbType.Int32
            colvarPkMotivoNaoSujeitoAvaliacao.MaxLength = 0
            ' AutoIncrement means the database assigns the key, which is why Insert never sets
            ' Pk_MotivoNaoSujeitoAvaliacao.
            colvarPkMotivoNaoSujeitoAvaliacao.AutoIncrement = True
            colvarPkMotivoNaoSujeitoAvaliacao.IsNullable = False
            colvarPkMotivoNaoSujeitoAvaliacao.IsPrimaryKey = True
            colvarPkMotivoNaoSujeitoAvaliacao.IsForeignKey = False
            colvarPkMotivoNaoSujeitoAvaliacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkMotivoNaoSujeitoAvaliacao)

            Dim colvarMotivo As New TableSchema.TableColumn(schemaTable)
            colvarMotivo.ColumnName = "Motivo"
            colvarMotivo.DataType = DbType.AnsiString
            colvarMotivo.MaxLength = 255
            colvarMotivo.AutoIncrement = False
            colvarMotivo.IsNullable = True
            colvarMotivo.IsPrimaryKey = False
            colvarMotivo.IsForeignKey = False
            colvarMotivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarMotivo)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' Registering the schema with the provider under the table name lets later queries on
            ' that provider find it. The provider name here must stay the same as the one given to
            ' the Table constructor above.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_MotivoNaoSujeitoAvaliacao", schemaTable)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
    ''' <summary>
    ''' The XML attribute is spelled Pk_, while the value is read and written through the Columns
    ''' name PK_, which matches the schema's ColumnName.
    ''' </summary>
    <XmlAttribute("Pk_MotivoNaoSujeitoAvaliacao")> _
    Public Property Pk_MotivoNaoSujeitoAvaliacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MotivoNaoSujeitoAvaliacao)
        End Get
        Set
            SetColumnValue(Columns.Pk_MotivoNaoSujeitoAvaliacao, value)
        End Set
    End Property

    <XmlAttribute("Motivo")> _
    Public Property Motivo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Motivo)
        End Get
        Set
            SetColumnValue(Columns.Motivo, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A database null comes back as 1 January 1900 instead of failing, so this getter
            ' cannot tell null from that date. CreatedOnHasValue makes that distinction.
            Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then Return New DateTime(1900, 1, 1)
            Return result.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            Return value IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to null. Setting True on a null column stores 1
            ' January 1900, and setting True on a column that already holds a date leaves it
            ' unchanged. For example, after True on a null column, CreatedOn still reads
            ' 1900-01-01, but a save now writes that date instead of null.
            Dim v = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then Return New DateTime(1900, 1, 1)
            Return result.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Return value IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rules as CreatedOnHasValue, applied to ModifiedOn.
            Dim v = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
#End Region


#Region "Inserting and Updating Records"

    ''' <summary>
    ''' Builds a new record from the arguments and saves it as an insert, leaving the key for the
    ''' database to assign. The date parameters are plain DateTime, so this route always sets
    ''' CreatedOn and ModifiedOn to a date rather than null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varMotivo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New MotivoNaoSujeitoAvaliacao()

        item.Motivo = varMotivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy


        ' Inside a web request, the request user's name is passed to Save. Outside one, the
        ' current thread principal's name is used.
        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row with the given key from the arguments, without reading the
    ''' row first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MotivoNaoSujeitoAvaliacao As Integer, ByVal varMotivo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New MotivoNaoSujeitoAvaliacao()

        item.Pk_MotivoNaoSujeitoAvaliacao = varPk_MotivoNaoSujeitoAvaliacao
        item.Motivo = varMotivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' A freshly constructed instance is marked new, so IsNew must be cleared for Save to
        ' update the existing row instead of inserting another one.
        item.IsNew = False
        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Position 0 holds the key only because it was the first column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MotivoNaoSujeitoAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property MotivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that every property getter and setter uses as keys. The
    ''' shared fields must keep matching the ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_MotivoNaoSujeitoAvaliacao As String = "PK_MotivoNaoSujeitoAvaliacao"
        Public Shared Motivo As String = "Motivo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

End Class

End Namespace
