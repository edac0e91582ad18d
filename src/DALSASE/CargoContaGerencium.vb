' Maps one table row to an object, building the table's column schema once (guarded by
' IsSchemaInitialized) and registering it with a named data provider so queries can find it. Every
' constructor calls SetSQLProps first, so the schema exists before any column value is read or
' written. Typed properties then read and write columns through the base class, keyed by the names
' in Columns. Nullable columns expose a plain value plus a HasValue companion, and the shared
' Insert and Update helpers fill every column and save under the current user's name. The typed
' column accessors index the schema by position, so they depend on the order in which columns are
' added.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the C_CargoContaGerencia table.
''' </summary>
<Serializable()> _
Public Class CargoContaGerencium
    Inherits ActiveRecord(Of CargoContaGerencium)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved row in three steps: the schema first, then code defaults via SetDefaults,
    ''' then MarkNew so that a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        Me.MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, column defaults come from ForceDefaults; when it is False
    ''' no defaults are applied at all, because this path never calls SetDefaults. Either way the
    ''' row is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            Me.ForceDefaults()
        End If
        Me.MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the parameterless, key and column-value constructors, so all three apply the same
    ''' defaults before anything else touches the columns.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key after applying defaults; unlike the parameterless
    ''' constructor this path does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        Me.LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column, named as in Columns, against columnValue.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        Me.LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Protected and shared so both the constructors and the Schema property can make sure the
    ''' schema is built; the actual work is in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily on first access, so CreateQuery and the typed column accessors work
    ''' even before any instance has been constructed.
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
    ''' Does its work only while IsSchemaInitialized is false. It builds nine columns in a fixed
    ''' order, stores the table as BaseSchema, and registers it under the table name with the
    ''' provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableDef As New TableSchema.Table("C_CargoContaGerencia", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            tableDef.Columns = New TableSchema.TableColumnCollection()
            tableDef.SchemaName = "dbo"

            ' Column order matters here: this is index 0, and Pk_CargoContaGerenciaColumn reads
            ' Schema.Columns(0). Adding a column earlier in this method shifts every typed
            ' accessor.
            Dim colvarPkCargoContaGerencia As New TableSchema.TableColumn(tableDef)
            colvarPkCargoContaGerencia.ColumnName = "PK_CargoContaGerencia"
            colvarPkCargoContaGerencia.DataType = DbType.Int32
            colvarPkCargoContaGerencia.MaxLength = 0
            ' Marked auto-increment and primary key, so the database supplies the value on insert
            ' and an update finds the row by it.
            colvarPkCargoContaGerencia.AutoIncrement = True
            colvarPkCargoContaGerencia.IsNullable = False
            colvarPkCargoContaGerencia.IsPrimaryKey = True
            colvarPkCargoContaGerencia.IsForeignKey = False
            colvarPkCargoContaGerencia.IsReadOnly = False
            tableDef.Columns.Add(colvarPkCargoContaGerencia)

            Dim colvarFkContaGerencia As New TableSchema.TableColumn(tableDef)
            colvarFkContaGerencia.ColumnName = "FK_ContaGerencia"
            colvarFkContaGerencia.DataType = DbType.Int32
            colvarFkContaGerencia.MaxLength = 0
            colvarFkContaGerencia.AutoIncrement = False
            colvarFkContaGerencia.IsNullable = True
            colvarFkContaGerencia.IsPrimaryKey = False
            colvarFkContaGerencia.IsForeignKey = False
            colvarFkContaGerencia.IsReadOnly = False
            tableDef.Columns.Add(colvarFkContaGerencia)

            Dim colvarFkCargo As New TableSchema.TableColumn(tableDef)
            colvarFkCargo.ColumnName = "FK_Cargo"
            colvarFkCargo.DataType = DbType.Int32
            colvarFkCargo.MaxLength = 0
            colvarFkCargo.AutoIncrement = False
            colvarFkCargo.IsNullable = True
            colvarFkCargo.IsPrimaryKey = False
            colvarFkCargo.IsForeignKey = False
            colvarFkCargo.IsReadOnly = False
            tableDef.Columns.Add(colvarFkCargo)

            Dim colvarInicioCargo As New TableSchema.TableColumn(tableDef)
            colvarInicioCargo.ColumnName = "InicioCargo"
            colvarInicioCargo.DataType = DbType.DateTime
            colvarInicioCargo.MaxLength = 0
            colvarInicioCargo.AutoIncrement = False
            colvarInicioCargo.IsNullable = True
            colvarInicioCargo.IsPrimaryKey = False
            colvarInicioCargo.IsForeignKey = False
            colvarInicioCargo.IsReadOnly = False
            tableDef.Columns.Add(colvarInicioCargo)

            Dim colvarTermoCargo As New TableSchema.TableColumn(tableDef)
            colvarTermoCargo.ColumnName = "TermoCargo"
            colvarTermoCargo.DataType = DbType.DateTime
            colvarTermoCargo.MaxLength = 0
            colvarTermoCargo.AutoIncrement = False
            colvarTermoCargo.IsNullable = True
            colvarTermoCargo.IsPrimaryKey = False
            colvarTermoCargo.IsForeignKey = False
            colvarTermoCargo.IsReadOnly = False
            tableDef.Columns.Add(colvarTermoCargo)

            Dim colvarCreatedOn As New TableSchema.TableColumn(tableDef)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tableDef.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tableDef)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Limited to 50 characters of non-Unicode text; ModifiedBy uses the same limit.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tableDef.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tableDef)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tableDef.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tableDef)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tableDef.Columns.Add(colvarModifiedBy)

            ' Assigned only after all nine columns are added, so BaseSchema holds the complete
            ' column list.
            BaseSchema = tableDef
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("C_CargoContaGerencia", tableDef)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a query against this table; reading Schema builds the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names as shared strings. Every property uses them as the key into the base
    ''' class's column values, so each must match the ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_CargoContaGerencia As String = "PK_CargoContaGerencia"
        Public Shared Fk_ContaGerencia As String = "FK_ContaGerencia"
        Public Shared Fk_Cargo As String = "FK_Cargo"
        Public Shared InicioCargo As String = "InicioCargo"
        Public Shared TermoCargo As String = "TermoCargo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure
#End Region

#Region "Properties"

    ''' <summary>
    ''' Read as a plain Integer with no null handling, since the schema marks this column as not
    ''' nullable.
    ''' </summary>
    <XmlAttribute("Pk_CargoContaGerencia")> _
    Public Property Pk_CargoContaGerencia() As Integer
        Get
            Return MyBase.GetColumnValue(Of Integer)(Columns.Pk_CargoContaGerencia)
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Columns.Pk_CargoContaGerencia, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0, so a stored 0 and a missing value look the same here; use
    ''' Fk_ContaGerenciaHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_ContaGerencia")> _
    Public Property Fk_ContaGerencia() As Integer
        Get
            Dim ReturnValue As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ContaGerencia)
            If Not ReturnValue.HasValue Then
                Return 0
            Else
                Return ReturnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Columns.Fk_ContaGerencia, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML serialization. Setting False writes Nothing to the
    ''' column. Setting True fills a null column with 0 and leaves an existing value alone, so a
    ''' column holding 7 stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ContaGerenciaHasValue() As Boolean

        Get
            Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ContaGerencia).HasValue
        End Get


        Set(ByVal value As Boolean)
            Dim nc As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ContaGerencia)

            If Not value Then
                MyBase.SetColumnValue(Columns.Fk_ContaGerencia, Nothing)
            ElseIf value And Not nc.HasValue Then
                MyBase.SetColumnValue(Columns.Fk_ContaGerencia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same null-to-0 rule as Fk_ContaGerencia; Fk_CargoHasValue tells a stored 0 from
    ''' null.
    ''' </summary>
    <XmlAttribute("Fk_Cargo")> _
    Public Property Fk_Cargo() As Integer
        Get
            Dim ReturnValue As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Cargo)
            If Not ReturnValue.HasValue Then
                Return 0
            Else
                Return ReturnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Columns.Fk_Cargo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column; setting True stores 0 only if the column was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_CargoHasValue() As Boolean

        Get
            Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Cargo).HasValue
        End Get


        Set(ByVal value As Boolean)
            Dim nc As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Cargo)

            If Not value Then
                MyBase.SetColumnValue(Columns.Fk_Cargo, Nothing)
            ElseIf value And Not nc.HasValue Then
                MyBase.SetColumnValue(Columns.Fk_Cargo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 1 January 1900, the same date the HasValue setter writes, so that
    ''' date cannot be told apart from null without InicioCargoHasValue.
    ''' </summary>
    <XmlAttribute("InicioCargo")> _
    Public Property InicioCargo() As DateTime
        Get
            Dim ReturnValue As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.InicioCargo)
            If Not ReturnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return ReturnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Columns.InicioCargo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores 1 January 1900; setting True on a column that already
    ''' holds a date changes nothing; setting False stores Nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property InicioCargoHasValue() As Boolean

        Get
            Return MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.InicioCargo).HasValue
        End Get


        Set(ByVal value As Boolean)
            Dim nc As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.InicioCargo)

            If Not value Then
                MyBase.SetColumnValue(Columns.InicioCargo, Nothing)
            ElseIf value And Not nc.HasValue Then
                MyBase.SetColumnValue(Columns.InicioCargo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same 1 January 1900 substitute for null as InicioCargo; check TermoCargoHasValue
    ''' before trusting that date.
    ''' </summary>
    <XmlAttribute("TermoCargo")> _
    Public Property TermoCargo() As DateTime
        Get
            Dim ReturnValue As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.TermoCargo)
            If Not ReturnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return ReturnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Columns.TermoCargo, value)
        End Set
    End Property

    ''' <summary>
    ''' Behaves like InicioCargoHasValue: False clears the column, True fills only a null column
    ''' with 1 January 1900.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TermoCargoHasValue() As Boolean

        Get
            Return MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.TermoCargo).HasValue
        End Get


        Set(ByVal value As Boolean)
            Dim nc As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.TermoCargo)

            If Not value Then
                MyBase.SetColumnValue(Columns.TermoCargo, Nothing)
            ElseIf value And Not nc.HasValue Then
                MyBase.SetColumnValue(Columns.TermoCargo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same 1 January 1900 substitute for null as the other date columns.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim ReturnValue As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not ReturnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return ReturnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the other date flags: False clears the column, and True writes 1 January 1900
    ''' only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean

        Get
            Return MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get


        Set(ByVal value As Boolean)
            Dim nc As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

            If Not value Then
                MyBase.SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not nc.HasValue Then
                MyBase.SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' This string column has no HasValue companion; the value passes through from the base class
    ''' with no substitute.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same 1 January 1900 substitute for null; ModifiedOnHasValue distinguishes a real
    ''' date.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim ReturnValue As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not ReturnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return ReturnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean

        Get
            Return MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get


        Set(ByVal value As Boolean)
            Dim nc As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

            If Not value Then
                MyBase.SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not nc.HasValue Then
                MyBase.SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like CreatedBy, it passes the base class value through unchanged.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Builds a new row with the parameterless constructor, so it is marked new and Save inserts
    ''' it. Every nullable column receives the value passed in, so this helper never stores null in
    ''' them; to do that, set the HasValue properties on an instance instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ContaGerencia As Integer, _
                             ByVal varFk_Cargo As Integer, _
                             ByVal varInicioCargo As DateTime, _
                             ByVal varTermoCargo As DateTime, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String)
        Dim item As New CargoContaGerencium()

        item.Fk_ContaGerencia = varFk_ContaGerencia
        item.Fk_Cargo = varFk_Cargo
        item.InicioCargo = varInicioCargo
        item.TermoCargo = varTermoCargo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Inside a web request, the request user's name goes to Save; outside one, the thread
        ' principal's name is used. Both paths read Identity.Name from the principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds the row in memory without reading the database. All nine columns, including CreatedOn
    ''' and CreatedBy, are taken from the arguments and written back.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_CargoContaGerencia As Integer, _
                             ByVal varFk_ContaGerencia As Integer, _
                             ByVal varFk_Cargo As Integer, _
                             ByVal varInicioCargo As DateTime, _
                             ByVal varTermoCargo As DateTime, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String)
        Dim item As New CargoContaGerencium()

        item.Pk_CargoContaGerencia = varPk_CargoContaGerencia
        item.Fk_ContaGerencia = varFk_ContaGerencia
        item.Fk_Cargo = varFk_Cargo
        item.InicioCargo = varInicioCargo
        item.TermoCargo = varTermoCargo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew after the constructor's MarkNew makes Save treat the object as the
        ' existing row identified by varPk_CargoContaGerencia instead of inserting a new one.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Returns the column by position: index 0 is the first column added in GetTableSchema, and the
    ''' accessors below follow the same order up to index 8.
    ''' </summary>
    Public Shared ReadOnly Property Pk_CargoContaGerenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ContaGerenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_CargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property InicioCargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property TermoCargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' This is the last of nine columns, at index 8. Adding or reordering columns in GetTableSchema
    ''' without updating these indexes would make the accessors return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

#End Region

End Class
End Namespace
