' Maps rows of the dbo.VencimentosAjudasCusto table to a SubSonic ActiveRecord object, and adds a
' list type for VencimentosAjudasCustoExame records that can be narrowed in memory. The table
' schema is built lazily, on the first constructor call or the first read of Schema. It is then
' registered with the SubSonicProviderInovarPessoal provider so later queries can resolve the
' table. Typed properties read and write the base class column store by the names in the Columns
' structure; nullable columns get a companion HasValue property because their getters replace NULL
' with a fallback value. Shared Insert and Update methods build a fresh record from loose
' arguments and save it under the current web or thread user, while the collection's Filter checks
' the list's where conditions by reflection and drops items that fail.
Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Web
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosAjudasCusto table.
''' </summary>
<Serializable()> _
Public Class VencimentosAjudasCusto
    Inherits ActiveRecord(Of VencimentosAjudasCusto)

#Region "Default Settings"
    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before any column value is read,
    ''' set or loaded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region ".ctors and Default Settings"
    ''' <summary>
    ''' A blank record for inserting: it takes the schema defaults through SetDefaults and is marked
    ''' new, so saving it performs an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MyBase.MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls InitSetDefaults. When
    ''' useDatabaseDefaults is False the record starts with no defaults applied at all; when True,
    ''' the base class forces the defaults instead.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            MyBase.ForceDefaults()
        End If
        MyBase.MarkNew()
    End Sub

    ''' <summary>
    ''' Private wrapper so the three constructors that apply defaults share one call site.
    ''' </summary>
    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first, then loads the row whose primary key equals keyID, so loaded values
    ''' overwrite the defaults.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        MyBase.LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue rather than by key; the name should be one
    ''' of the Columns strings.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        MyBase.LoadByParam(columnName, columnValue)
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor: if no constructor has run yet, reading Schema builds it, so shared helpers
    ''' such as CreateQuery and the typed column properties work without creating an instance.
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
    ''' The IsSchemaInitialized guard means the column list is built and registered once per type,
    ''' not once per construction.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosAjudasCusto", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' The order of the Columns.Add calls below fixes the positions 0 to 9 that the typed
            ' column properties index by number. Inserting or reordering a column here shifts
            ' those indexes too.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"

            'columns
            Dim colvarPk_VencimentoAjudaCusto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The stored name uses the upper-case PK_ prefix, and it must match the
            ' Columns.Pk_VencimentoAjudaCusto string exactly.
            colvarPk_VencimentoAjudaCusto.ColumnName = "PK_VencimentoAjudaCusto"
            colvarPk_VencimentoAjudaCusto.DataType = DbType.Int32
            colvarPk_VencimentoAjudaCusto.MaxLength = 0
            ' Auto-increment plus primary key means the database assigns this value on insert, and
            ' it is not nullable.
            colvarPk_VencimentoAjudaCusto.AutoIncrement = True
            colvarPk_VencimentoAjudaCusto.IsNullable = False
            colvarPk_VencimentoAjudaCusto.IsPrimaryKey = True
            colvarPk_VencimentoAjudaCusto.IsForeignKey = False
            colvarPk_VencimentoAjudaCusto.IsReadOnly = False
            schema.Columns.Add(colvarPk_VencimentoAjudaCusto)

            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            schema.Columns.Add(colvarFk_Vencimento)

            ' Both amount columns are nullable doubles; their getters return 0.0 for NULL, so use
            ' the HasValue properties to tell NULL apart from a real zero.
            Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixo.ColumnName = "ValorFixo"
            colvarValorFixo.DataType = DbType.Double
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False
            schema.Columns.Add(colvarValorFixo)

            Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixoR.ColumnName = "ValorFixoR"
            colvarValorFixoR.DataType = DbType.Double
            colvarValorFixoR.MaxLength = 0
            colvarValorFixoR.AutoIncrement = False
            colvarValorFixoR.IsNullable = True
            colvarValorFixoR.IsPrimaryKey = False
            colvarValorFixoR.IsForeignKey = False
            colvarValorFixoR.IsReadOnly = False
            schema.Columns.Add(colvarValorFixoR)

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

            ' The user-name columns are AnsiString with a MaxLength of 250, and are nullable.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before the provider registration, so Schema returns this
            ' table as soon as it is built.
            BaseSchema = schema

            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosAjudasCusto", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table's schema; it triggers schema creation if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The XmlAttribute name uses the Pk_ spelling, not the PK_ column name, so serialized XML and
    ''' the database column differ in case.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoAjudaCusto")> _
    Public Property Pk_VencimentoAjudaCusto() As Integer
        Get
            ' The key column is non-nullable, so it is read directly as Integer with no NULL
            ' fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoAjudaCusto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoAjudaCusto, value)
        End Set
    End Property

    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            ' The column is nullable, but the property type is plain Integer. A NULL FK_Vencimento
            ' therefore reads as 0, the same as a stored 0; Fk_VencimentoHasValue tells the two
            ' apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML so serialization carries only the value. Setting False writes NULL;
    ''' setting True turns a NULL into 0 and leaves an existing value alone (e.g. 7 stays 7).
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that setting True does not overwrite a value that
            ' is already present.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorFixo")> _
    Public Property ValorFixo() As Double
        Get
            ' Example: a NULL ValorFixo reads as 0.0 here while ValorFixoHasValue reads False.
            ' After ValorFixo = 0 is assigned, the getter still gives 0.0 but HasValue becomes
            ' True.
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
            If Not result.HasValue Then
                Return 0.0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixo, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Fk_VencimentoHasValue: False stores NULL, and True stores 0 only when the
    ''' column is currently NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFixoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
            If Not value Then
                SetColumnValue(Columns.ValorFixo, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.ValorFixo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorFixoR")> _
    Public Property ValorFixoR() As Double
        Get
            ' Same NULL-to-0.0 substitution as ValorFixo, applied to the ValorFixoR column.
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
            If Not result.HasValue Then
                Return 0.0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixoR, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears ValorFixoR to NULL; True seeds 0 only when it is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFixoRHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
            If Not value Then
                SetColumnValue(Columns.ValorFixoR, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.ValorFixoR, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim dateValue As DateTime
            ' NULL reads as 1 January 1900 rather than DateTime.MinValue, so that date is
            ' indistinguishable from a stored one unless CreatedOnHasValue is checked.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then
                dateValue = New DateTime(1900, 1, 1)
            Else
                dateValue = result.Value
            End If
            Return dateValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL date writes the same 1900-01-01 fallback that the getter
            ' reports, so getter and setter agree.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns need no HasValue companion, because a NULL simply comes back as
            ' Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim dateValue As DateTime
            ' Same 1900-01-01 fallback for a NULL ModifiedOn.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then
                dateValue = New DateTime(1900, 1, 1)
            Else
                dateValue = result.Value
            End If
            Return dateValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears ModifiedOn; True seeds 1900-01-01 only when it is NULL.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not result.HasValue Then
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim dateValue As DateTime
            ' Same 1900-01-01 fallback for a NULL DeletedOn.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not result.HasValue Then
                dateValue = New DateTime(1900, 1, 1)
            Else
                dateValue = result.Value
            End If
            Return dateValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears DeletedOn; True seeds 1900-01-01 only when it is NULL.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            ' Nothing comes back when DeletedBy is NULL.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
#End Region

#Region "ObjectDataSource support"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Assigning every typed property here means no nullable column is left NULL. For example,
        ' passing 1900-01-01 as varDeletedOn stores that date rather than NULL.
        Dim item As VencimentosAjudasCusto = New VencimentosAjudasCusto()
        item.Fk_Vencimento = varFk_Vencimento
        item.ValorFixo = varValorFixo
        item.ValorFixoR = varValorFixoR
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Inside a web request the saving user is the request's identity name; otherwise the
        ' current thread principal's name is passed to Save.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoAjudaCusto As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' A new instance is filled from the arguments instead of loading the existing row, so
        ' every column is overwritten with the values passed in, including the audit fields.
        Dim item As VencimentosAjudasCusto = New VencimentosAjudasCusto()
        item.Pk_VencimentoAjudaCusto = varPk_VencimentoAjudaCusto
        item.Fk_Vencimento = varFk_Vencimento
        item.ValorFixo = varValorFixo
        item.ValorFixoR = varValorFixoR
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Clearing IsNew makes Save treat the record as existing and update the row identified by
        ' varPk_VencimentoAjudaCusto instead of inserting one.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"
    ''' <summary>
    ''' These accessors index Schema.Columns by position, so each number must follow the Columns.Add
    ''' order in GetTableSchema, which runs first if the schema is not built yet.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoAjudaCustoColumn() As TableSchema.TableColumn
        Get
            ' Position 0 is the primary key column because it is added first.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys for GetColumnValue and SetColumnValue. Each
    ''' string must match a ColumnName set in GetTableSchema, or the property will address a column
    ''' that does not exist.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' Declared Shared, so the names are read through the type, such as Columns.ValorFixo,
        ''' without an instance.
        ''' </summary>
        Public Shared Pk_VencimentoAjudaCusto As String = "PK_VencimentoAjudaCusto"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared ValorFixo As String = "ValorFixo"
        Public Shared ValorFixoR As String = "ValorFixoR"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
#End Region

End Class

''' <summary>
''' Strongly-typed collection for the VencimentosAjudasCustoExame class.
''' </summary>
<Serializable()> _
Public Class VencimentosAjudasCustoExameCollection
    Inherits ActiveList(Of VencimentosAjudasCustoExame, VencimentosAjudasCustoExameCollection)

#Region "Filter"
    ''' <summary>
    ''' Narrows this list in place against the wheres conditions and returns the same instance, so
    ''' the call can be chained.
    ''' </summary>
    Public Function Filter() As VencimentosAjudasCustoExameCollection
        ' Walking from the last index down means removing an item does not shift the items still
        ' to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosAjudasCustoExame = Me(i)

            ' Each where is checked in turn, and the first failing condition removes the item.
            For Each where As Where In wheres
                Dim remove As Boolean = False
                ' The property is looked up by the where's column name, ignoring case, among
                ' public instance properties. A condition on "FK_Vencimento" would therefore match
                ' a property spelled Fk_Vencimento.
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                ' Only readable properties are compared; a write-only property never causes
                ' removal.
                If p.CanRead Then
                    Dim val As Object = p.GetValue(item, Nothing)

                    ' Only Comparison.Equals is evaluated. Any other comparison leaves remove
                    ' False, so conditions of those kinds keep every item.
                    Select Case where.Comparison

                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value. An
                            ' Integer 5 property therefore does not equal a Long 5 parameter, and
                            ' that item would be removed.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If

                    End Select
                End If

                ' Removal is by item, not by index i, so the list's own equality rules decide
                ' which entry is taken out.
                If remove Then
                    Me.Remove(item)
                    ' Exit For stops checking the remaining wheres once the item is gone, so it is
                    ' never removed twice.
                    Exit For
                End If

            Next
        Next

        ' The same collection is returned, now holding only the items that passed every Equals
        ' condition.
        Return Me
    End Function

#End Region

End Class
End Namespace
