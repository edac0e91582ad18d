' Maps one row of the dbo table D_PedidoTransferenciaFuncionario onto a SubSonic ActiveRecord,
' with a typed property for each of its sixteen columns. Every constructor first calls
' SetSQLProps, which builds the shared column schema on first use and registers it with the
' provider. Properties, queries and saves therefore all read the same table definition. Property
' getters and setters go through the inherited GetColumnValue/SetColumnValue, keyed by the strings
' in the Columns structure, and each nullable value-type column is exposed as a non-null value
' plus a companion HasValue flag. The shared Insert and Update methods build a record from
' individual parameters and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the D_PedidoTransferenciaFuncionario class.
''' </summary>
<Serializable()> _
Public Class D_PedidoTransferenciaFuncionario
    Inherits ActiveRecord(Of D_PedidoTransferenciaFuncionario)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. SetSQLProps runs first so the shared schema exists before
    ''' defaults are applied, and MarkNew comes last so that a later Save inserts a row rather than
    ''' updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips InitSetDefaults. Column defaults are
    ''' applied through ForceDefaults only when useDatabaseDefaults is True. In both cases the
    ''' record is still marked new, so Save inserts it.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper over the inherited SetDefaults. The parameterless, key and column/value
    ''' constructors call it after SetSQLProps and before any load.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row through LoadByKey. For example, passing 5 looks up the row whose key
    ''' is 5. MarkNew is not called here, so the record is not flagged as new the way the first two
    ''' constructors flag it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads through a single column/value pair. columnName is meant to be one of the strings in
    ''' Columns, such as Columns.Nif with a NIF value, because those strings are the names
    ''' registered in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property route through here. The guard that keeps the
    ''' schema from being rebuilt lives inside GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing. Because of this, shared accessors
    ''' such as CreateQuery and the *Column properties work even before any instance has been
    ''' constructed.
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
        ' Construction is skipped once the inherited IsSchemaInitialized reports the schema ready.
        ' Repeated constructor calls therefore do not rebuild the column list or register it with
        ' the provider again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tableDef As TableSchema.Table = New TableSchema.Table("D_PedidoTransferenciaFuncionario", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The provider name used to create tableDef is the same one used for registration at
            ' the end of this block; the two must stay identical or the schema is registered with
            ' a different provider than the table is bound to.
            tableDef.Columns = New TableSchema.TableColumnCollection()
            tableDef.SchemaName = "dbo"
            'columns

            Dim colvarPk_PedidoTransferenciaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            ' Columns are added in a fixed order that the *Column accessors depend on: the key is
            ' index 0 and DeletedBy is index 15. Inserting or reordering an Add shifts every index
            ' after it.
            colvarPk_PedidoTransferenciaFuncionario.ColumnName = "PK_PedidoTransferenciaFuncionario"
            colvarPk_PedidoTransferenciaFuncionario.DataType = DbType.Int32
            colvarPk_PedidoTransferenciaFuncionario.MaxLength = 0
            ' Marked AutoIncrement and primary key, so the database supplies the value on insert.
            ' Insert therefore never sets it, while Update must set it.
            colvarPk_PedidoTransferenciaFuncionario.AutoIncrement = True
            colvarPk_PedidoTransferenciaFuncionario.IsNullable = False
            colvarPk_PedidoTransferenciaFuncionario.IsPrimaryKey = True
            colvarPk_PedidoTransferenciaFuncionario.IsForeignKey = False
            colvarPk_PedidoTransferenciaFuncionario.IsReadOnly = False
            tableDef.Columns.Add(colvarPk_PedidoTransferenciaFuncionario)

            Dim colvarPedidoEnviado As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarPedidoEnviado.ColumnName = "PedidoEnviado"
            colvarPedidoEnviado.DataType = DbType.Boolean
            colvarPedidoEnviado.MaxLength = 0
            colvarPedidoEnviado.AutoIncrement = False
            ' Every column except the key is nullable. That is why each Boolean, DateTime and
            ' Integer property below has a HasValue companion.
            colvarPedidoEnviado.IsNullable = True
            colvarPedidoEnviado.IsPrimaryKey = False
            colvarPedidoEnviado.IsForeignKey = False
            colvarPedidoEnviado.IsReadOnly = False
            tableDef.Columns.Add(colvarPedidoEnviado)

            Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            ' The database column is named NIF while the property is Nif; Columns.Nif holds "NIF",
            ' so the accessors still reach this column.
            colvarNif.ColumnName = "NIF"
            colvarNif.DataType = DbType.AnsiString
            ' These MaxLength values (50, 10, 500, 2000, 250) record the AnsiString column sizes.
            ' The typed setters pass strings through unchanged and do not cut them to these
            ' lengths.
            colvarNif.MaxLength = 50
            colvarNif.AutoIncrement = False
            colvarNif.IsNullable = True
            colvarNif.IsPrimaryKey = False
            colvarNif.IsForeignKey = False
            colvarNif.IsReadOnly = False
            tableDef.Columns.Add(colvarNif)

            Dim colvarCodigoEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarCodigoEscola.ColumnName = "CodigoEscola"
            colvarCodigoEscola.DataType = DbType.AnsiString
            colvarCodigoEscola.MaxLength = 10
            colvarCodigoEscola.AutoIncrement = False
            colvarCodigoEscola.IsNullable = True
            colvarCodigoEscola.IsPrimaryKey = False
            colvarCodigoEscola.IsForeignKey = False
            colvarCodigoEscola.IsReadOnly = False
            tableDef.Columns.Add(colvarCodigoEscola)

            Dim colvarNomeEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarNomeEscola.ColumnName = "NomeEscola"
            colvarNomeEscola.DataType = DbType.AnsiString
            colvarNomeEscola.MaxLength = 500
            colvarNomeEscola.AutoIncrement = False
            colvarNomeEscola.IsNullable = True
            colvarNomeEscola.IsPrimaryKey = False
            colvarNomeEscola.IsForeignKey = False
            colvarNomeEscola.IsReadOnly = False
            tableDef.Columns.Add(colvarNomeEscola)

            Dim colvarTexto As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarTexto.ColumnName = "Texto"
            colvarTexto.DataType = DbType.AnsiString
            colvarTexto.MaxLength = 2000
            colvarTexto.AutoIncrement = False
            colvarTexto.IsNullable = True
            colvarTexto.IsPrimaryKey = False
            colvarTexto.IsForeignKey = False
            colvarTexto.IsReadOnly = False
            tableDef.Columns.Add(colvarTexto)

            Dim colvarDataSubmissaoRececao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataSubmissaoRececao.ColumnName = "DataSubmissaoRececao"
            colvarDataSubmissaoRececao.DataType = DbType.DateTime
            colvarDataSubmissaoRececao.MaxLength = 0
            colvarDataSubmissaoRececao.AutoIncrement = False
            colvarDataSubmissaoRececao.IsNullable = True
            colvarDataSubmissaoRececao.IsPrimaryKey = False
            colvarDataSubmissaoRececao.IsForeignKey = False
            colvarDataSubmissaoRececao.IsReadOnly = False
            tableDef.Columns.Add(colvarDataSubmissaoRececao)

            Dim colvarPedidoTratado As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarPedidoTratado.ColumnName = "PedidoTratado"
            colvarPedidoTratado.DataType = DbType.Boolean
            colvarPedidoTratado.MaxLength = 0
            colvarPedidoTratado.AutoIncrement = False
            colvarPedidoTratado.IsNullable = True
            colvarPedidoTratado.IsPrimaryKey = False
            colvarPedidoTratado.IsForeignKey = False
            colvarPedidoTratado.IsReadOnly = False
            tableDef.Columns.Add(colvarPedidoTratado)

            Dim colvarDataPedidoTratado As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDataPedidoTratado.ColumnName = "DataPedidoTratado"
            colvarDataPedidoTratado.DataType = DbType.DateTime
            colvarDataPedidoTratado.MaxLength = 0
            colvarDataPedidoTratado.AutoIncrement = False
            colvarDataPedidoTratado.IsNullable = True
            colvarDataPedidoTratado.IsPrimaryKey = False
            colvarDataPedidoTratado.IsForeignKey = False
            colvarDataPedidoTratado.IsReadOnly = False
            tableDef.Columns.Add(colvarDataPedidoTratado)

            Dim colvarFk_PessoalTratouPedido As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarFk_PessoalTratouPedido.ColumnName = "FK_PessoalTratouPedido"
            colvarFk_PessoalTratouPedido.DataType = DbType.Int32
            colvarFk_PessoalTratouPedido.MaxLength = 0
            colvarFk_PessoalTratouPedido.AutoIncrement = False
            colvarFk_PessoalTratouPedido.IsNullable = True
            colvarFk_PessoalTratouPedido.IsPrimaryKey = False
            ' Declared with IsForeignKey False, so the schema carries no relationship for this
            ' column. Here it is a plain nullable integer.
            colvarFk_PessoalTratouPedido.IsForeignKey = False
            colvarFk_PessoalTratouPedido.IsReadOnly = False
            tableDef.Columns.Add(colvarFk_PessoalTratouPedido)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tableDef.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tableDef.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tableDef.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tableDef.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tableDef.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tableDef.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before registration, so from this point the Schema property
            ' returns this table and does not call SetSQLProps again.
            BaseSchema = tableDef
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_PedidoTransferenciaFuncionario", tableDef)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table. Going through Schema builds the schema if needed,
    ''' so this works without an instance.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Non-nullable Integer mapped to the auto-increment key. Update sets it to choose which row
    ''' Save writes.
    ''' </summary>
    <XmlAttribute("Pk_PedidoTransferenciaFuncionario")> _
    Public Property Pk_PedidoTransferenciaFuncionario As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PedidoTransferenciaFuncionario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PedidoTransferenciaFuncionario, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL column reads as False, so False here does not distinguish NULL from a stored False;
    ''' PedidoEnviadoHasValue makes that distinction. The setter always stores a real Boolean, never
    ''' NULL.
    ''' </summary>
    <XmlAttribute("PedidoEnviado")> _
    Public Property PedidoEnviado As Boolean
        Get
            Dim storedValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoEnviado)
            Return If(storedValue.HasValue, storedValue.Value, False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.PedidoEnviado, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning False writes NULL to PedidoEnviado. Assigning True only fills a NULL with False
    ''' and leaves an existing value untouched. For example, stored True then assign True gives
    ''' True; stored NULL then assign True gives False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PedidoEnviadoHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoEnviado).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoEnviado)
            If Not value Then
                SetColumnValue(Columns.PedidoEnviado, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.PedidoEnviado, False)
            End If
        End Set
    End Property

    <XmlAttribute("Nif")> _
    Public Property Nif As String
        Get
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property

    ''' <summary>
    ''' Plain string mapping with no substitution on read or write. Unlike the value-type columns, a
    ''' NULL here needs no HasValue companion.
    ''' </summary>
    <XmlAttribute("CodigoEscola")> _
    Public Property CodigoEscola As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoEscola, value)
        End Set
    End Property

    <XmlAttribute("NomeEscola")> _
    Public Property NomeEscola As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscola, value)
        End Set
    End Property

    <XmlAttribute("Texto")> _
    Public Property Texto As String
        Get
            Return GetColumnValue(Of String)(Columns.Texto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Texto, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL column reads as 1 January 1900 rather than failing. That makes it look identical to a
    ''' genuinely stored 1900-01-01, which DataSubmissaoRececaoHasValue tells apart. The
    ''' nullableValue local only ever carries that sentinel date.
    ''' </summary>
    <XmlAttribute("DataSubmissaoRececao")> _
    Public Property DataSubmissaoRececao As DateTime
        Get
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSubmissaoRececao)
            Dim nullableValue As DateTime
            If storedValue.HasValue Then
                Return storedValue.Value
            Else
                nullableValue = New DateTime(1900, 1, 1)
            End If

            Return nullableValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSubmissaoRececao, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning False writes NULL. Assigning True on a NULL column stores 1900-01-01, the same
    ''' date the getter already reported, so reading DataSubmissaoRececao gives the same result
    ''' before and after; only HasValue changes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataSubmissaoRececaoHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSubmissaoRececao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSubmissaoRececao)
            If Not value Then
                SetColumnValue(Columns.DataSubmissaoRececao, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.DataSubmissaoRececao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as PedidoEnviado: NULL reads as False, and any assignment stores a non-null
    ''' Boolean.
    ''' </summary>
    <XmlAttribute("PedidoTratado")> _
    Public Property PedidoTratado As Boolean
        Get
            Dim storedValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoTratado)
            Return If(storedValue.HasValue, storedValue.Value, False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.PedidoTratado, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rule as PedidoEnviadoHasValue. For example, a NULL PedidoTratado with True assigned
    ''' becomes a stored False, and an existing True is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PedidoTratadoHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoTratado).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoTratado)
            If Not value Then
                SetColumnValue(Columns.PedidoTratado, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.PedidoTratado, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 1900-01-01; only DataPedidoTratadoHasValue tells whether a date was actually
    ''' stored.
    ''' </summary>
    <XmlAttribute("DataPedidoTratado")> _
    Public Property DataPedidoTratado As DateTime
        Get
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPedidoTratado)
            Dim nullableValue As DateTime
            If storedValue.HasValue Then
                Return storedValue.Value
            Else
                nullableValue = New DateTime(1900, 1, 1)
            End If

            Return nullableValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataPedidoTratado, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning False writes NULL. Assigning True only fills a NULL with 1900-01-01 and never
    ''' overwrites a stored date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataPedidoTratadoHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPedidoTratado).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPedidoTratado)
            If Not value Then
                SetColumnValue(Columns.DataPedidoTratado, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.DataPedidoTratado, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0. Assigning 0 stores a real 0, after which Fk_PessoalTratouPedidoHasValue is
    ''' True even though the property reads the same as before.
    ''' </summary>
    <XmlAttribute("Fk_PessoalTratouPedido")> _
    Public Property Fk_PessoalTratouPedido As Integer
        Get
            Dim storedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTratouPedido)
            Return If(storedValue.HasValue, storedValue.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PessoalTratouPedido, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning True on a NULL column stores 0; assigning False writes NULL whatever the current
    ''' value is.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalTratouPedidoHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTratouPedido).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTratouPedido)
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalTratouPedido, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.Fk_PessoalTratouPedido, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 1900-01-01, following the same pattern as the other DateTime columns.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            Dim nullableValue As DateTime
            If storedValue.HasValue Then
                Return storedValue.Value
            Else
                nullableValue = New DateTime(1900, 1, 1)
            End If

            Return nullableValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning False writes NULL. Assigning True fills only a NULL, with 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string mapping; nothing in these accessors fills it automatically.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 1900-01-01; check ModifiedOnHasValue to tell it from a stored date.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Dim nullableValue As DateTime
            If storedValue.HasValue Then
                Return storedValue.Value
            Else
                nullableValue = New DateTime(1900, 1, 1)
            End If

            Return nullableValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning False writes NULL. Assigning True only fills a NULL, with 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string mapping with no default substituted.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 1900-01-01, so code reading only this property sees that date for a row whose
    ''' DeletedOn was never set.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
        Get
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            Dim nullableValue As DateTime
            If storedValue.HasValue Then
                Return storedValue.Value
            Else
                nullableValue = New DateTime(1900, 1, 1)
            End If

            Return nullableValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Assigning False writes NULL. Assigning True on NULL stores 1900-01-01 and leaves an existing
    ''' date alone.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not storedValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string mapping; it is the last column in both the schema order and the Columns
    ''' structure.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region ".ctors and Default Settings"

#Region "Primary Key Methods"
#End Region

#Region "Foreign Keys"
#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varPedidoEnviado As Boolean, ByVal varNif As String, ByVal varCodigoEscola As String, ByVal varNomeEscola As String, ByVal varTexto As String, ByVal varDataSubmissaoRececao As DateTime, ByVal varPedidoTratado As Boolean, ByVal varDataPedidoTratado As DateTime, ByVal varFk_PessoalTratouPedido As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor marks the record new, so Save performs an insert and the
        ' key is left to the database. The Boolean, DateTime and Integer parameters are
        ' non-nullable, so each of those columns receives a value rather than NULL. For example,
        ' passing 1900-01-01 for DeletedOn stores that date.
        Dim item As New D_PedidoTransferenciaFuncionario()

        item.PedidoEnviado = varPedidoEnviado

        item.Nif = varNif

        item.CodigoEscola = varCodigoEscola

        item.NomeEscola = varNomeEscola

        item.Texto = varTexto

        item.DataSubmissaoRececao = varDataSubmissaoRececao

        item.PedidoTratado = varPedidoTratado

        item.DataPedidoTratado = varDataPedidoTratado

        item.Fk_PessoalTratouPedido = varFk_PessoalTratouPedido

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Inside an ASP.NET request, Save receives the web user's name. Elsewhere it receives the
        ' name from the thread's current principal, so the same method runs from pages and from
        ' non-web code.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PedidoTransferenciaFuncionario As Integer, ByVal varPedidoEnviado As Boolean, ByVal varNif As String, ByVal varCodigoEscola As String, ByVal varNomeEscola As String, ByVal varTexto As String, ByVal varDataSubmissaoRececao As DateTime, ByVal varPedidoTratado As Boolean, ByVal varDataPedidoTratado As DateTime, ByVal varFk_PessoalTratouPedido As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Builds a fresh record instead of loading the existing row. Every column is therefore
        ' written from the parameters, and nothing is read from the database first.
        Dim item As New D_PedidoTransferenciaFuncionario()

        ' The key picks the row Save writes to, so it should match an existing
        ' PK_PedidoTransferenciaFuncionario.
        item.Pk_PedidoTransferenciaFuncionario = varPk_PedidoTransferenciaFuncionario

        item.PedidoEnviado = varPedidoEnviado

        item.Nif = varNif

        item.CodigoEscola = varCodigoEscola

        item.NomeEscola = varNomeEscola

        item.Texto = varTexto

        item.DataSubmissaoRececao = varDataSubmissaoRececao

        item.PedidoTratado = varPedidoTratado

        item.DataPedidoTratado = varDataPedidoTratado

        item.Fk_PessoalTratouPedido = varFk_PessoalTratouPedido

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clearing IsNew after the values are set makes Save issue an update for the given key.
        ' Without this step, the MarkNew call in the constructor would turn the call into an
        ' insert.
        item.IsNew = False

        ' The user name is chosen the same way as in Insert: web user if an HttpContext exists,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Index 0 matches the first Add in GetTableSchema. Each accessor below uses its column's
    ''' position in that order, and reading any of them builds the schema through Schema if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PedidoTransferenciaFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property PedidoEnviadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NomeEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property TextoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' DataSubmissaoRececao is the seventh column added, hence index 6.
    ''' </summary>
    Public Shared ReadOnly Property DataSubmissaoRececaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property PedidoTratadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DataPedidoTratadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Fk_PessoalTratouPedido is the tenth column added, hence index 9.
    ''' </summary>
    Public Shared ReadOnly Property Fk_PessoalTratouPedidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' DeletedBy is the last of the sixteen columns added, hence index 15.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    ''' <summary>
    ''' Column-name strings that every property getter and setter uses as keys. Each string must
    ''' equal the ColumnName given in GetTableSchema, including case differences such as Nif mapping
    ''' to "NIF".
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The key's string uses the uppercase PK_ prefix of the database column, while the
        ''' property and field names use Pk_.
        ''' </summary>
        Public Shared Pk_PedidoTransferenciaFuncionario As String = "PK_PedidoTransferenciaFuncionario"
        Public Shared PedidoEnviado As String = "PedidoEnviado"
        Public Shared Nif As String = "NIF"
        Public Shared CodigoEscola As String = "CodigoEscola"
        Public Shared NomeEscola As String = "NomeEscola"
        Public Shared Texto As String = "Texto"
        Public Shared DataSubmissaoRececao As String = "DataSubmissaoRececao"
        Public Shared PedidoTratado As String = "PedidoTratado"
        Public Shared DataPedidoTratado As String = "DataPedidoTratado"
        ''' <summary>
        ''' Like the key, the string keeps the FK_ casing of the database column while the member is
        ''' named Fk_.
        ''' </summary>
        Public Shared Fk_PessoalTratouPedido As String = "FK_PessoalTratouPedido"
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
