' Maps one row of the dbo.B_RestricoesAnosReunioesProfissional table to an object through
' SubSonic's ActiveRecord base. Every constructor first calls SetSQLProps. That builds the
' seven-column schema once, stores it in BaseSchema and registers it with the
' SubSonicProviderEnsinoBasico provider. The typed properties then read and write values by the
' database column names held in the Columns structure. Nullable value columns are exposed as plain
' Integer, Boolean or DateTime values, each paired with a HasValue flag. The shared Insert and
' Update helpers fill a fresh instance and save it under the current web or thread user name.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the B_RestricoesAnosReunioesProfissional table.
''' </summary>
<Serializable()> _
Public Class RestricoesAnosReunioesProfissional
    Inherits ActiveRecord(Of RestricoesAnosReunioesProfissional)
#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Creates a blank record with the class defaults applied and marks it new, so a later Save
    ''' adds a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, SetDefaults is not called here. When
    ''' useDatabaseDefaults is False no defaults are applied at all, and when True ForceDefaults is
    ''' used instead.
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
    ''' Loads the existing row whose primary key equals keyID. The schema has to be set up first
    ''' because loading relies on its column list.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where the named column equals columnValue. Pass database names from the
    ''' Columns structure, such as Columns.Fk_AnoEscolar, which holds "FK_AnoEscolar".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Used by the constructors and by Schema. It only delegates to GetTableSchema, which does
    ''' nothing once the schema is initialized, so repeated calls are cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor "

    ''' <summary>
    ''' Builds the schema on demand if no instance has been constructed yet. Shared callers such as
    ''' CreateQuery and the column accessors therefore work before any object exists.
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
        ' The whole block runs only while the schema is not yet initialized; later calls fall
        ' straight through to End Sub.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("B_RestricoesAnosReunioesProfissional", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' Column order matters. The shared *Column accessors fetch columns by position 0 to 6
            ' in the order they are added here, so adding, removing or reordering a column must be
            ' mirrored there.
            Dim colvarPkRestricoesAnosReunioesProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkRestricoesAnosReunioesProfissional.ColumnName = "PK_RestricoesAnosReunioesProfissional"
            colvarPkRestricoesAnosReunioesProfissional.DataType = DbType.Int32
            colvarPkRestricoesAnosReunioesProfissional.MaxLength = 0
            ' The key is marked as generated by the database, which is why Insert never assigns
            ' it.
            colvarPkRestricoesAnosReunioesProfissional.AutoIncrement = True
            colvarPkRestricoesAnosReunioesProfissional.IsNullable = False
            colvarPkRestricoesAnosReunioesProfissional.IsPrimaryKey = True
            colvarPkRestricoesAnosReunioesProfissional.IsForeignKey = False
            colvarPkRestricoesAnosReunioesProfissional.IsReadOnly = False
            schema.Columns.Add(colvarPkRestricoesAnosReunioesProfissional)

            Dim colvarFkAnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkAnoEscolar.ColumnName = "FK_AnoEscolar"
            colvarFkAnoEscolar.DataType = DbType.Int32
            colvarFkAnoEscolar.MaxLength = 0
            colvarFkAnoEscolar.AutoIncrement = False
            colvarFkAnoEscolar.IsNullable = True
            colvarFkAnoEscolar.IsPrimaryKey = False
            colvarFkAnoEscolar.IsForeignKey = False
            colvarFkAnoEscolar.IsReadOnly = False
            schema.Columns.Add(colvarFkAnoEscolar)

            Dim colvarAtiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAtiva.ColumnName = "Ativa"
            colvarAtiva.DataType = DbType.Boolean
            colvarAtiva.MaxLength = 0
            colvarAtiva.AutoIncrement = False
            colvarAtiva.IsNullable = True
            colvarAtiva.IsPrimaryKey = False
            colvarAtiva.IsForeignKey = False
            colvarAtiva.IsReadOnly = False
            schema.Columns.Add(colvarAtiva)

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
            ' CreatedBy and ModifiedBy are non-Unicode text columns limited to 50 characters in
            ' this schema.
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

            ' BaseSchema is assigned before registration so the Schema property returns this same
            ' instance. Registering it with the provider lets queries built later by table name
            ' find it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_RestricoesAnosReunioesProfissional", schema)
        End If
    End Sub

    ''' <summary>
    ''' Starts an unfiltered query over this table. It goes through Schema so the schema is built if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Properties "

    <XmlAttribute("Pk_RestricoesAnosReunioesProfissional")> _
    Public Property Pk_RestricoesAnosReunioesProfissional() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RestricoesAnosReunioesProfissional)
        End Get

        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_RestricoesAnosReunioesProfissional, value)
        End Set

    End Property

    <XmlAttribute("Fk_AnoEscolar")> _
    Public Property Fk_AnoEscolar() As Integer
        Get
            ' A NULL FK_AnoEscolar comes back as 0 because Nothing converts to the Integer
            ' default. Use Fk_AnoEscolarHasValue to tell NULL apart from a stored 0.
            Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)
            Return If(temp.HasValue, temp.Value, Nothing)

        End Get

        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AnoEscolar, value)
        End Set

    End Property

    <XmlIgnore()> _
    Public Property Fk_AnoEscolarHasValue() As Boolean
        Get
            Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)
            Return temp.HasValue
        End Get

        Set(ByVal value As Boolean)
            Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)
            ' Setting False writes NULL. Setting True writes 0 only when the column is currently
            ' NULL, so an existing value such as 7 stays 7, and setting True twice changes
            ' nothing.
            If Not value Then
                SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.Fk_AnoEscolar, 0)
            End If
        End Set

    End Property

    <XmlAttribute("Ativa")> _
    Public Property Ativa() As Boolean
        Get
            ' NULL reads as False here, so a stored False and a NULL look alike without
            ' AtivaHasValue.
            Dim temp = GetColumnValue(Of Boolean?)(Columns.Ativa)
            Return If(temp.HasValue, temp.Value, Nothing)

        End Get

        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Ativa, value)
        End Set

    End Property

    <XmlIgnore()> _
    Public Property AtivaHasValue() As Boolean
        Get
            Dim temp = GetColumnValue(Of Boolean?)(Columns.Ativa)
            Return temp.HasValue
        End Get

        Set(ByVal value As Boolean)
            Dim temp = GetColumnValue(Of Boolean?)(Columns.Ativa)
            ' Same pattern as Fk_AnoEscolarHasValue: False clears the column to NULL, and True
            ' stores False only on a NULL column, otherwise leaving the value alone.
            If Not value Then
                SetColumnValue(Columns.Ativa, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.Ativa, False)
            End If
        End Set

    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' NULL reads as 1 January 1900 instead of failing. CreatedOnHasValue writes the same
            ' date when switched on over an empty column, so both paths show the same placeholder.
            Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))

        End Get

        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set

    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            Return temp.HasValue
        End Get

        Set(ByVal value As Boolean)
            Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set

    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' No HasValue companion exists for this column, since a String can carry Nothing
            ' directly.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get

        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set

    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' Same 1900-01-01 fallback for NULL as CreatedOn, paired with ModifiedOnHasValue,
            ' which writes that same date when switched on.
            Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))

        End Get

        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set

    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            Return temp.HasValue
        End Get

        Set(ByVal value As Boolean)
            Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

#Region " Methods "


    ''' <summary>
    ''' Adds a new row from the given values, leaving the key to the database. Every value-typed
    ''' column receives a concrete value here, so use an instance with the HasValue flags set to
    ''' False when NULL is wanted.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_AnoEscolar As Integer, ByVal varAtiva As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New RestricoesAnosReunioesProfissional()

        item.Fk_AnoEscolar = varFk_AnoEscolar

        item.Ativa = varAtiva

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy


        ' Save is given the acting user name: the request user under ASP.NET, otherwise the
        ' current thread principal, for example in a service or test run.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites a row by key without loading it first. All six data columns, CreatedOn and
    ''' CreatedBy included, take the passed values, so callers must pass the current creation values
    ''' to keep them.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RestricoesAnosReunioesProfissional As Integer, ByVal varFk_AnoEscolar As Integer, ByVal varAtiva As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New RestricoesAnosReunioesProfissional()

        item.Pk_RestricoesAnosReunioesProfissional = varPk_RestricoesAnosReunioesProfissional

        item.Fk_AnoEscolar = varFk_AnoEscolar

        item.Ativa = varAtiva

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew after the constructor's MarkNew makes Save treat the object as the
        ' existing row with the key set above, instead of adding a new one.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Columns Struct "
    Public Shared ReadOnly Property Pk_RestricoesAnosReunioesProfissionalColumn() As TableSchema.TableColumn
        Get
            ' Position 0 is the first column added in GetTableSchema, the primary key. Each
            ' accessor below takes the next position in the same order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AtivaColumn() As TableSchema.TableColumn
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

    ''' <summary>
    ''' Holds the database column names as shared strings used by the properties and constructors.
    ''' The key and foreign key use upper-case PK_ and FK_ prefixes, while the property names use
    ''' Pk_ and Fk_.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        Public Shared Pk_RestricoesAnosReunioesProfissional As String = "PK_RestricoesAnosReunioesProfissional"

        Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"

        Public Shared Ativa As String = "Ativa"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
