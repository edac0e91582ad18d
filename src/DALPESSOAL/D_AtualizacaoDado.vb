' Maps one row of the D_AtualizacaoDados table to an active-record object whose column layout is
' built once into a shared schema and registered with the named provider. Every constructor calls
' SetSQLProps first, so the column definitions exist before defaults are applied or a row is
' loaded. Properties read and write column values by the names held in the Columns structure.
' Nullable columns surface as plain values with a fallback of 0, False or 1 January 1900, and each
' has a paired HasValue property to detect or force a database null. Shared Insert and Update
' build a fresh object and save it under the current user's name; the typed column accessors index
' the schema by the position in which columns are added.
Imports System
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Namespace LorroTix.DALPESSOAL
#Region "D_AtualizacaoDado Class"
''' <summary>
''' Active record for the D_AtualizacaoDados table in the dbo schema, reached through the
''' SubSonicProviderGalmelioPessoal provider.
''' </summary>
<Serializable>
Public Class D_AtualizacaoDado
	Inherits ActiveRecord(Of D_AtualizacaoDado)
#Region " .ctors and Default Settings "

	''' <summary>
	''' Builds the schema if needed, applies the default values, then marks the object new so a
	''' later Save inserts a row rather than updating one.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults
		MarkNew()
	End Sub


	''' <summary>
	''' When useDatabaseDefaults is True, ForceDefaults is applied; when False, no defaults are
	''' applied at all. In both cases the object is still marked new.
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
	''' Loads an existing row by primary key value; there is no MarkNew here, so the object's new or
	''' existing state comes from LoadByKey.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads the row matching a single column/value pair, for example ("FK_Pessoal", 42); the
	''' column name must match a ColumnName defined in GetTableSchema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults
		LoadByParam(columnName,columnValue)
	End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' The schema is lazy: the first read of this property, from any shared member, builds and
	''' registers it, and later reads return the cached BaseSchema.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			If BaseSchema Is Nothing Then
				SetSQLProps
			End If
			Return BaseSchema
		End Get
	End Property

	''' <summary>
	''' Called by every constructor and by Schema, so column metadata is in place before any
	''' property access or query touches it.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

	''' <summary>
	''' Runs its body only while IsSchemaInitialized is false. The order of the Columns.Add calls
	''' fixes each column's index, which the typed column properties below rely on
	''' (PK_AtualizacaoDados is 0 and MotivoRecusouPedido is 12). Reordering or inserting a column
	''' here shifts those indexes.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As New TableSchema.Table("D_AtualizacaoDados", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
			schema.Columns = New TableSchema.TableColumnCollection
			schema.SchemaName = "dbo"
			'columns

			Dim colvarPk_AtualizacaoDados As New TableSchema.TableColumn(schema)
			colvarPk_AtualizacaoDados.ColumnName = "PK_AtualizacaoDados"
			colvarPk_AtualizacaoDados.DataType = DbType.Int32
			colvarPk_AtualizacaoDados.MaxLength = 0
			colvarPk_AtualizacaoDados.AutoIncrement = True
			colvarPk_AtualizacaoDados.IsNullable = False
			colvarPk_AtualizacaoDados.IsPrimaryKey = True
			colvarPk_AtualizacaoDados.IsForeignKey = False
			colvarPk_AtualizacaoDados.IsReadOnly = False
			schema.Columns.Add(colvarPk_AtualizacaoDados)

			' Nullable integer. The Fk_Pessoal property reads a database null as 0, so
			' Fk_PessoalHasValue is the way to tell null from a stored 0.
			Dim colvarFk_Pessoal As New TableSchema.TableColumn(schema)
			colvarFk_Pessoal.ColumnName = "FK_Pessoal"
			colvarFk_Pessoal.DataType = DbType.Int32
			colvarFk_Pessoal.MaxLength = 0
			colvarFk_Pessoal.AutoIncrement = False
			colvarFk_Pessoal.IsNullable = True
			colvarFk_Pessoal.IsPrimaryKey = False
			colvarFk_Pessoal.IsForeignKey = False
			colvarFk_Pessoal.IsReadOnly = False
			schema.Columns.Add(colvarFk_Pessoal)

			Dim colvarDataSubmissao As New TableSchema.TableColumn(schema)
			colvarDataSubmissao.ColumnName = "DataSubmissao"
			colvarDataSubmissao.DataType = DbType.DateTime
			colvarDataSubmissao.MaxLength = 0
			colvarDataSubmissao.AutoIncrement = False
			colvarDataSubmissao.IsNullable = True
			colvarDataSubmissao.IsPrimaryKey = False
			colvarDataSubmissao.IsForeignKey = False
			colvarDataSubmissao.IsReadOnly = False
			schema.Columns.Add(colvarDataSubmissao)

			' Text of up to 5000 characters. The AnsiString type means it is sent to the database
			' as non-Unicode text.
			Dim colvarObservacoes As New TableSchema.TableColumn(schema)
			colvarObservacoes.ColumnName = "Observacoes"
			colvarObservacoes.DataType = DbType.AnsiString
			colvarObservacoes.MaxLength = 5000
			colvarObservacoes.AutoIncrement = False
			colvarObservacoes.IsNullable = True
			colvarObservacoes.IsPrimaryKey = False
			colvarObservacoes.IsForeignKey = False
			colvarObservacoes.IsReadOnly = False
			schema.Columns.Add(colvarObservacoes)

			Dim colvarPedidoTratado As New TableSchema.TableColumn(schema)
			colvarPedidoTratado.ColumnName = "PedidoTratado"
			colvarPedidoTratado.DataType = DbType.Boolean
			colvarPedidoTratado.MaxLength = 0
			colvarPedidoTratado.AutoIncrement = False
			colvarPedidoTratado.IsNullable = True
			colvarPedidoTratado.IsPrimaryKey = False
			colvarPedidoTratado.IsForeignKey = False
			colvarPedidoTratado.IsReadOnly = False
			schema.Columns.Add(colvarPedidoTratado)

			Dim colvarDataPedidoTratado As New TableSchema.TableColumn(schema)
			colvarDataPedidoTratado.ColumnName = "DataPedidoTratado"
			colvarDataPedidoTratado.DataType = DbType.DateTime
			colvarDataPedidoTratado.MaxLength = 0
			colvarDataPedidoTratado.AutoIncrement = False
			colvarDataPedidoTratado.IsNullable = True
			colvarDataPedidoTratado.IsPrimaryKey = False
			colvarDataPedidoTratado.IsForeignKey = False
			colvarDataPedidoTratado.IsReadOnly = False
			schema.Columns.Add(colvarDataPedidoTratado)

			' The audit columns run from CreatedOn to DeletedBy. All are nullable; the *By columns
			' hold AnsiString text of up to 250 characters.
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
			colvarCreatedBy.MaxLength = 250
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
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			schema.Columns.Add(colvarModifiedBy)

			Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False
			colvarDeletedOn.IsNullable = True
			colvarDeletedOn.IsPrimaryKey = False
			colvarDeletedOn.IsForeignKey = False
			colvarDeletedOn.IsReadOnly = False
			schema.Columns.Add(colvarDeletedOn)

			Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = False
			colvarDeletedBy.IsNullable = True
			colvarDeletedBy.IsPrimaryKey = False
			colvarDeletedBy.IsForeignKey = False
			colvarDeletedBy.IsReadOnly = False
			schema.Columns.Add(colvarDeletedBy)

			' Nullable AnsiString of up to 500 characters, read and written through
			' MotivoRecusouPedido with no fallback value.
			Dim colvarMotivoRecusouPedido As New TableSchema.TableColumn(schema)
			colvarMotivoRecusouPedido.ColumnName = "MotivoRecusouPedido"
			colvarMotivoRecusouPedido.DataType = DbType.AnsiString
			colvarMotivoRecusouPedido.MaxLength = 500
			colvarMotivoRecusouPedido.AutoIncrement = False
			colvarMotivoRecusouPedido.IsNullable = True
			colvarMotivoRecusouPedido.IsPrimaryKey = False
			colvarMotivoRecusouPedido.IsForeignKey = False
			colvarMotivoRecusouPedido.IsReadOnly = False
			schema.Columns.Add(colvarMotivoRecusouPedido)

			' BaseSchema is assigned before the provider registration, so Schema returns the
			' cached table on later calls. AddSchema registers it under the table name so queries
			' made through that provider can resolve the table.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_AtualizacaoDados",schema)
		End If
	End Sub

    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so calling this before any instance exists still
    ''' builds the schema first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_AtualizacaoDados")>
    Public Property Pk_AtualizacaoDados As Integer
        Get
            ' Read as a non-nullable Integer; this is the only property with no HasValue
            ' companion, matching the single non-nullable column.
            Return GetColumnValue(Of Integer)(Columns.Pk_AtualizacaoDados)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_AtualizacaoDados, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")>
    Public Property Fk_Pessoal As Integer
        Get
            ' Reads as a nullable Integer and maps a database null to 0. The setter always writes
            ' a non-null value, so assigning 0 stores 0 rather than null.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If result Is Nothing Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter is True when FK_Pessoal is not null. The setter with False writes null; with True
    ''' it writes 0 only when the column is currently null and leaves any existing value alone. For
    ''' example, a stored 42 set to True stays 42; set to False it becomes null; set to True again
    ''' it becomes 0.
    ''' </summary>
    <XmlIgnore>
    Public Property Fk_PessoalHasValue As Boolean
        Get
            Dim Result = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Result Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If (value = False) Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf (value = True) And (result Is Nothing) Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataSubmissao")>
    Public Property DataSubmissao As DateTime
        Get
            ' A null date reads as 1 January 1900, so callers cannot tell a stored 1900-01-01 from
            ' null without DataSubmissaoHasValue.
            Dim result = GetColumnValue(Of DateTime?)(Columns.DataSubmissao)
            If result Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataSubmissao, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the other HasValue properties, but a True on a null column fills in 1 January
    ''' 1900, which matches the value the getter would have reported.
    ''' </summary>
    <XmlIgnore>
    Public Property DataSubmissaoHasValue As Boolean
        Get
            Dim Result = GetColumnValue(Of DateTime?)(Columns.DataSubmissao)
            If Result Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.DataSubmissao)
            If (value = False) Then
                SetColumnValue(Columns.DataSubmissao, Nothing)
            ElseIf (value = True) And (result Is Nothing) Then
                SetColumnValue(Columns.DataSubmissao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Observacoes")>
    Public Property Observacoes As String
        Get
            ' String columns are returned as stored, with no fallback, so a database null arrives
            ' as Nothing.
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property

    <XmlAttribute("PedidoTratado")>
    Public Property PedidoTratado As Boolean
        Get
            ' A null flag reads as False, which matches a stored False; PedidoTratadoHasValue
            ' separates the two.
            Dim result = GetColumnValue(Of Boolean?)(Columns.PedidoTratado)
            If result Is Nothing Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.PedidoTratado, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores False, so the flag becomes non-null without changing
    ''' the value the getter reports.
    ''' </summary>
    <XmlIgnore>
    Public Property PedidoTratadoHasValue As Boolean
        Get
            Dim Result = GetColumnValue(Of Boolean?)(Columns.PedidoTratado)
            If Result Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of Boolean?)(Columns.PedidoTratado)
            If (value = False) Then
                SetColumnValue(Columns.PedidoTratado, Nothing)
            ElseIf (value = True) And (result Is Nothing) Then
                SetColumnValue(Columns.PedidoTratado, False)
            End If
        End Set
    End Property

    <XmlAttribute("DataPedidoTratado")>
    Public Property DataPedidoTratado As DateTime
        Get
            ' Same 1900-01-01 fallback for null as DataSubmissao.
            Dim result = GetColumnValue(Of DateTime?)(Columns.DataPedidoTratado)
            If result Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataPedidoTratado, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears DataPedidoTratado to null; True fills 1900-01-01 only when it is currently
    ''' null.
    ''' </summary>
    <XmlIgnore>
    Public Property DataPedidoTratadoHasValue As Boolean
        Get
            Dim Result = GetColumnValue(Of DateTime?)(Columns.DataPedidoTratado)
            If Result Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.DataPedidoTratado)
            If (value = False) Then
                SetColumnValue(Columns.DataPedidoTratado, Nothing)
            ElseIf (value = True) And (result Is Nothing) Then
                SetColumnValue(Columns.DataPedidoTratado, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' Same 1900-01-01 fallback for null as DataSubmissao.
            Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If result Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same clear-or-fill rule as DataSubmissaoHasValue, applied to CreatedOn.
    ''' </summary>
    <XmlIgnore>
    Public Property CreatedOnHasValue As Boolean
        Get
            Dim Result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Result Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If (value = False) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value = True) And (result Is Nothing) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            ' Same 1900-01-01 fallback for null as DataSubmissao.
            Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If result Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same clear-or-fill rule, applied to ModifiedOn.
    ''' </summary>
    <XmlIgnore>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Dim Result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Result Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If (value = False) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value = True) And (result Is Nothing) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn As DateTime
        Get
            ' Same 1900-01-01 fallback for null as DataSubmissao.
            Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If result Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same clear-or-fill rule, applied to DeletedOn.
    ''' </summary>
    <XmlIgnore>
    Public Property DeletedOnHasValue As Boolean
        Get
            Dim Result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Result Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If (value = False) Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf (value = True) And (result Is Nothing) Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")>
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    <XmlAttribute("MotivoRecusouPedido")>
    Public Property MotivoRecusouPedido As String
        Get
            Return GetColumnValue(Of String)(Columns.MotivoRecusouPedido)
        End Get
        Set(value As String)
            SetColumnValue(Columns.MotivoRecusouPedido, value)
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Creates a new object and assigns every column except the identity key. Because the
    ''' parameters are non-nullable, every date and flag column receives a value: passing 1 January
    ''' 1900 stores that date rather than null, and Fk_Pessoal 0 stores 0.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varDataSubmissao As Date, ByVal varObservacoes As String, ByVal varPedidoTratado As Boolean, ByVal varDataPedidoTratado As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varMotivoRecusouPedido As String)
        Dim item As New D_AtualizacaoDado
        item.Fk_Pessoal = varFk_Pessoal
        item.DataSubmissao = varDataSubmissao
        item.Observacoes = varObservacoes
        item.PedidoTratado = varPedidoTratado
        item.DataPedidoTratado = varDataPedidoTratado
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.MotivoRecusouPedido = varMotivoRecusouPedido
        ' Passes the name of the current web request's user when an HttpContext exists; otherwise
        ' it passes the name of the thread's principal, as in a service or batch process.
        If HttpContext.Current IsNot Nothing Then item.Save(HttpContext.Current.User.Identity.Name) Else item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)

    End Sub

    ''' <summary>
    ''' Writes a full row without loading it first. Every column is overwritten with the arguments,
    ''' so any column the caller does not mean to change must be passed its current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_AtualizacaoDados As Integer, ByVal varFk_Pessoal As Integer, ByVal varDataSubmissao As Date, ByVal varObservacoes As String, ByVal varPedidoTratado As Boolean, ByVal varDataPedidoTratado As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varMotivoRecusouPedido As String)
        Dim item As New D_AtualizacaoDado
        item.Pk_AtualizacaoDados = varPk_AtualizacaoDados
        item.Fk_Pessoal = varFk_Pessoal
        item.DataSubmissao = varDataSubmissao
        item.Observacoes = varObservacoes
        item.PedidoTratado = varPedidoTratado
        item.DataPedidoTratado = varDataPedidoTratado
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.MotivoRecusouPedido = varMotivoRecusouPedido
        ' Marking the fresh object as not new makes Save issue an update keyed by
        ' Pk_AtualizacaoDados; without this line, Save would insert a new row and the key argument
        ' would not be used.
        item.IsNew = False
        ' Same user-name choice as in Insert.
        If HttpContext.Current IsNot Nothing Then item.Save(HttpContext.Current.User.Identity.Name) Else item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)

    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column property indexes Schema.Columns by position, and reading Schema builds the
    ''' schema if needed. The positions 0 to 12 must match the order of the Columns.Add calls in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AtualizacaoDadosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DataSubmissaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property PedidoTratadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataPedidoTratadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property MotivoRecusouPedidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the column-name strings that the properties pass to GetColumnValue and SetColumnValue.
	''' Each value must equal a ColumnName in GetTableSchema; note that Pk_AtualizacaoDados maps to
	''' "PK_AtualizacaoDados" and Fk_Pessoal to "FK_Pessoal".
	''' </summary>
	Public Structure Columns
	Dim x as Integer
    Public Shared Pk_AtualizacaoDados As String = "PK_AtualizacaoDados"
    Public Shared Fk_Pessoal As String = "FK_Pessoal"
    Public Shared DataSubmissao As String = "DataSubmissao"
    Public Shared Observacoes As String = "Observacoes"
    Public Shared PedidoTratado As String = "PedidoTratado"
    Public Shared DataPedidoTratado As String = "DataPedidoTratado"
    Public Shared CreatedOn As String = "CreatedOn"
    Public Shared CreatedBy As String = "CreatedBy"
    Public Shared ModifiedOn As String = "ModifiedOn"
    Public Shared ModifiedBy As String = "ModifiedBy"
    Public Shared DeletedOn As String = "DeletedOn"
    Public Shared DeletedBy As String = "DeletedBy"
    Public Shared MotivoRecusouPedido As String = "MotivoRecusouPedido"
	End Structure

#End Region

End Class
#End Region

End Namespace
