' Maps rows of the CA_DescritorMetaMes table in the dbo schema onto a SubSonic ActiveRecord
' entity, using the SubSonicProviderEnsinoBasico provider. Every constructor first calls
' SetSQLProps. That builds the shared column schema once and registers it with the provider, so
' loading, saving and CreateQuery all use the same TableSchema.Table. Typed properties read and
' write column values by the names held in the Columns structure. Their HasValue companions show
' and control the database nulls that the typed getters hide behind fallback values. The shared
' Insert and Update methods build an instance, assign every column from their arguments and save
' it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the CA_DescritorMetaMes table.
''' </summary>
<Serializable()> _
Public Class DescritorMetaMe
    Inherits ActiveRecord(Of DescritorMetaMe)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Builds a new, unsaved record: the schema first, then the class defaults, then MarkNew so
    ''' that a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is used in place of SetDefaults; when it is
    ''' False, no defaults are applied at all, unlike the parameterless constructor.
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
    ''' Loads the existing row whose PK_DescritorMetaMes equals keyID; defaults are set first and
    ''' then overwritten by the loaded values.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose column columnName holds columnValue; columnName should be one of the
    ''' names in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Must run before any column access, because GetColumnValue and SetColumnValue rely on the
    ''' registered schema; repeated calls cost little, since GetTableSchema does nothing once the
    ''' schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first use, so shared members such as CreateQuery and the column
    ''' accessors work even before any instance has been created.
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
    ''' The order of the Columns.Add calls below fixes each column's index, and the column accessor
    ''' properties read those indexes by position; adding or reordering a column here means
    ''' renumbering those accessors.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("CA_DescritorMetaMes", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkDescritorMetaMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Identity primary key generated by the database, so Insert leaves it unset and Update
            ' needs it to find the row.
            colvarPkDescritorMetaMes.ColumnName = "PK_DescritorMetaMes"
            colvarPkDescritorMetaMes.DataType = DbType.Int32
            colvarPkDescritorMetaMes.MaxLength = 0
            colvarPkDescritorMetaMes.AutoIncrement = True
            colvarPkDescritorMetaMes.IsNullable = False
            colvarPkDescritorMetaMes.IsPrimaryKey = True
            colvarPkDescritorMetaMes.IsForeignKey = False
            colvarPkDescritorMetaMes.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkDescritorMetaMes)

            Dim colvarFkDescritorMetaPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' This and the other Int32, Boolean and DateTime columns below are nullable, while
            ' their typed properties replace null with a fallback value.
            colvarFkDescritorMetaPeriodo.ColumnName = "FK_DescritorMetaPeriodo"
            colvarFkDescritorMetaPeriodo.DataType = DbType.Int32
            colvarFkDescritorMetaPeriodo.MaxLength = 0
            colvarFkDescritorMetaPeriodo.AutoIncrement = False
            colvarFkDescritorMetaPeriodo.IsNullable = True
            colvarFkDescritorMetaPeriodo.IsPrimaryKey = False
            colvarFkDescritorMetaPeriodo.IsForeignKey = False
            colvarFkDescritorMetaPeriodo.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkDescritorMetaPeriodo)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schemaTable.Columns.Add(colvarMes)

            Dim colvarAtivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAtivo.ColumnName = "Ativo"
            colvarAtivo.DataType = DbType.[Boolean]
            colvarAtivo.MaxLength = 0
            colvarAtivo.AutoIncrement = False
            colvarAtivo.IsNullable = True
            colvarAtivo.IsPrimaryKey = False
            colvarAtivo.IsForeignKey = False
            colvarAtivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarAtivo)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' Non-Unicode string limited to 50 characters, as is ModifiedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarFkDescritorMeta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkDescritorMeta.ColumnName = "FK_DescritorMeta"
            colvarFkDescritorMeta.DataType = DbType.Int32
            colvarFkDescritorMeta.MaxLength = 0
            colvarFkDescritorMeta.AutoIncrement = False
            colvarFkDescritorMeta.IsNullable = True
            colvarFkDescritorMeta.IsPrimaryKey = False
            colvarFkDescritorMeta.IsForeignKey = False
            colvarFkDescritorMeta.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkDescritorMeta)

            ' Schema checks BaseSchema to decide whether to build the schema again.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_DescritorMetaMes", schemaTable)
        End If
    End Sub

#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"

    <XmlAttribute("Pk_DescritorMetaMes")> _
    Public Property Pk_DescritorMetaMes() As Integer
        Get
            ' Read directly as Integer with no null handling, because the schema marks this column
            ' as not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_DescritorMetaMes)
        End Get
        Set
            SetColumnValue(Columns.Pk_DescritorMetaMes, value)
        End Set
    End Property

    <XmlAttribute("Fk_DescritorMetaPeriodo")> _
    Public Property Fk_DescritorMetaPeriodo() As Integer
        Get
            ' For a null column the getter returns Nothing, which VB converts to 0 for Integer, so
            ' a null and a stored 0 read alike; Fk_DescritorMetaPeriodoHasValue tells them apart.
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DescritorMetaPeriodo)
            If Not result.HasValue Then
                Return Nothing
            End If
            Return result
        End Get
        Set
            ' This setter always stores a non-null value; to store null, set
            ' Fk_DescritorMetaPeriodoHasValue to False.
            SetColumnValue(Columns.Fk_DescritorMetaPeriodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_DescritorMetaPeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DescritorMetaPeriodo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' Setting False writes null. Setting True writes 0 only when the column is currently
            ' null and otherwise keeps the existing value: a stored 7 stays 7, while null becomes
            ' 0.
            Dim val = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DescritorMetaPeriodo)
            If Not value Then
                SetColumnValue(Columns.Fk_DescritorMetaPeriodo, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Fk_DescritorMetaPeriodo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' Same null handling as Fk_DescritorMetaPeriodo: a null month reads as 0.
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not result.HasValue Then
                Return Nothing
            End If
            Return result
        End Get
        Set
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False clears Mes to null; True fills a null Mes with 0 and leaves any month already
            ' present unchanged.
            Dim val = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Ativo")> _
    Public Property Ativo() As Boolean
        Get
            ' Nothing converts to False for Boolean, so a null Ativo reads as inactive;
            ' AtivoHasValue tells a null apart from a stored False.
            Dim result = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Ativo)
            If Not result.HasValue Then
                Return Nothing
            End If
            Return result
        End Get
        Set
            SetColumnValue(Columns.Ativo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AtivoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Ativo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' True on a null column stores False, so the row still reads as inactive but the
            ' column is no longer null.
            Dim val = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Ativo)
            If Not value Then
                SetColumnValue(Columns.Ativo, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Ativo, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null date reads as 1 January 1900 instead of failing; callers that compare dates
            ' should test CreatedOnHasValue first.
            Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return result
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' True on a null CreatedOn stores the 1900-01-01 fallback date itself, so the getter
            ' then returns a stored value rather than a substitute.
            Dim val = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' The schema limits the stored text to 50 characters.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' A null reads as 1 January 1900, as with CreatedOn.
            Dim result = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return result
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' Mirrors CreatedOnHasValue: False writes null, and True on a null column stores
            ' 1900-01-01.
            Dim val = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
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

    <XmlAttribute("Fk_DescritorMeta")> _
    Public Property Fk_DescritorMeta() As Integer
        Get
            ' A null reads as 0, as with the other nullable Integer columns.
            Dim result = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DescritorMeta)
            If Not result.HasValue Then
                Return Nothing
            End If
            Return result
        End Get
        Set
            SetColumnValue(Columns.Fk_DescritorMeta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_DescritorMetaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DescritorMeta).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False writes null; True on a null column stores 0.
            Dim val = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DescritorMeta)
            If Not value Then
                SetColumnValue(Columns.Fk_DescritorMeta, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Fk_DescritorMeta, 0)
            End If
        End Set
    End Property

#End Region

#Region "Shared Update Methods"

    ''' <summary>
    ''' Each typed setter stores a non-null value, so this method cannot leave null in the Integer,
    ''' Boolean or DateTime columns of the new row; the primary key is left for the database to
    ''' generate.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_DescritorMetaPeriodo As Integer, ByVal varMes As Integer, ByVal varAtivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_DescritorMeta As Integer)
        Dim item As New DescritorMetaMe()

        item.Fk_DescritorMetaPeriodo = varFk_DescritorMetaPeriodo

        item.Mes = varMes

        item.Ativo = varAtivo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_DescritorMeta = varFk_DescritorMeta

        ' The user name passed to Save comes from the current web request when there is one,
        ' otherwise from the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    Public Shared Sub Update(ByVal varPk_DescritorMetaMes As Integer, ByVal varFk_DescritorMetaPeriodo As Integer, ByVal varMes As Integer, ByVal varAtivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_DescritorMeta As Integer)
        ' The row is not read from the database first; every column, including CreatedOn and
        ' CreatedBy, is taken from the arguments, so callers must pass the existing values for
        ' anything they mean to keep.
        Dim item As New DescritorMetaMe()

        item.Pk_DescritorMetaMes = varPk_DescritorMetaMes

        item.Fk_DescritorMetaPeriodo = varFk_DescritorMetaPeriodo

        item.Mes = varMes

        item.Ativo = varAtivo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_DescritorMeta = varFk_DescritorMeta

        ' Clearing IsNew makes Save update the row keyed by varPk_DescritorMetaMes instead of
        ' inserting a new one.
        item.IsNew = False

        ' Chooses the user name for Save in the same way as Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_DescritorMetaMesColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is right only because PK_DescritorMetaMes is the first column added in
            ' GetTableSchema; the same positional rule holds for each accessor below, for example
            ' MesColumn at index 2 as the third column added.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DescritorMetaPeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property Fk_DescritorMetaColumn() As TableSchema.TableColumn
        Get
            ' Index 8, the ninth and last column added.
            Return Schema.Columns(8)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that every property getter and setter uses as keys; each
    ''' string must match the ColumnName given in GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, which this field provides,
        ''' since the names below are all shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DescritorMetaMes As String = "PK_DescritorMetaMes"
        Public Shared Fk_DescritorMetaPeriodo As String = "FK_DescritorMetaPeriodo"
        Public Shared Mes As String = "Mes"
        Public Shared Ativo As String = "Ativo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Fk_DescritorMeta As String = "FK_DescritorMeta"
    End Structure

#End Region
End Class
End Namespace
