' Defines an active-record entity for the dbo.D_LogSIGAUnicard table, reached through the
' "SubSonicProviderIdentificacao" SubSonic provider. Each row records a Tipo, an access date, a
' success flag, error text, a Ficheiro text and audit timestamps and user names for creation,
' modification and deletion. The table schema is built once in GetTableSchema, cached in
' BaseSchema and registered with the provider; every constructor, Schema and CreateQuery go
' through SetSQLProps first so the schema exists before any column is read or written. Typed
' properties wrap GetColumnValue/SetColumnValue using the names in the Columns structure. Insert
' and Update are shared one-call helpers that fill a fresh instance and save it under the current
' user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.TORMERIO
''' <summary>
''' Marked Serializable so instances can be serialized. Every column value lives in the ActiveRecord
''' base's column store, not in fields of this class.
''' </summary>
<Serializable()> _
Public Class LogSIGAUnicard
   Inherits ActiveRecord(Of LogSIGAUnicard)
   
   
#Region " Overloaded constructors "
	''' <summary>
	''' .ctor
	''' </summary>
	Public Sub New()
		' The schema must be set up before defaults are applied, because SetDefaults and MarkNew
		' work against the columns registered by GetTableSchema.
		SetSQLProps
		InitSetDefaults
		MarkNew
	End Sub

	''' <summary>
	''' .ctor
	''' </summary>
	''' <param name="useDatabaseDefaults">True to load the default values.</param>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		' With useDatabaseDefaults = True, ForceDefaults applies the defaults. With False, neither
		' ForceDefaults nor SetDefaults runs, so the record starts from whatever state the base
		' leaves.
		SetSQLProps
		If useDatabaseDefaults Then
			ForceDefaults
		End If
		MarkNew()
	End Sub
	
	''' <summary>
	''' Wraps SetDefaults so the key-based and parameter-based constructors apply the same defaults
	''' before loading a row.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults
	End Sub
	
	''' <summary>
	''' Defaults are applied before LoadByKey, so any column the load does not fill keeps its
	''' default value. keyID is matched against PK_LogSIGAUnicard, the only column flagged
	''' IsPrimaryKey.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps
		InitSetDefaults
		LoadByKey(keyID)
	End Sub
	
	''' <summary>
	''' .ctor
	''' </summary>
	''' <param name="columnName">Column to load</param>
	''' <param name="columnValue">Column value</param>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		' Loads by an arbitrary column name and value. columnName should be one of the strings in
		' the Columns structure so it matches a registered column.
		SetSQLProps
		InitSetDefaults
		LoadByParam(columnName,columnValue)
	End Sub
	
#End Region

	''' <summary>
	''' Shared entry point used by every constructor and by Schema. It only delegates to
	''' GetTableSchema, which does nothing once the schema is initialised.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema
	End Sub
	
#Region " Schema and Query Accessor  "
	''' <summary>
	''' Lazily builds the schema on first access. Because of this, the Columns-struct accessors and
	''' CreateQuery also work before any instance has been created.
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
	''' Builds the table schema only while IsSchemaInitialized is false. The order of the
	''' Columns.Add calls fixes each column's ordinal, and the ...Column accessors further down
	''' depend on that order.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
		'Schema declaration
		Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_LogSIGAUnicard", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
		schemaTable.Columns = New TableSchema.TableColumnCollection()
		schemaTable.SchemaName = "dbo"
		'Columns
		Dim colvarPkLogSIGAUnicard As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		' Identity key: AutoIncrement = True means the database supplies the value on insert, so a
		' new record does not need Pk_LogSIGAUnicard set. The schema does not mark it read-only,
		' and Update relies on that to assign it.
		colvarPkLogSIGAUnicard.ColumnName = "PK_LogSIGAUnicard"
		colvarPkLogSIGAUnicard.DataType = DbType.Int32
		colvarPkLogSIGAUnicard.MaxLength = 0
		colvarPkLogSIGAUnicard.AutoIncrement = True
		colvarPkLogSIGAUnicard.IsNullable = False
		colvarPkLogSIGAUnicard.IsPrimaryKey = True
		colvarPkLogSIGAUnicard.IsForeignKey = False
		colvarPkLogSIGAUnicard.IsReadOnly = False
		schemaTable.Columns.Add(colvarPkLogSIGAUnicard)
		
		Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		colvarTipo.ColumnName = "Tipo"
		colvarTipo.DataType = DbType.AnsiString
		' A MaxLength of 50 is the schema's declared size for Tipo. Longer strings are not trimmed
		' by this class.
		colvarTipo.MaxLength = 50
		colvarTipo.AutoIncrement = False
		colvarTipo.IsNullable = True
		colvarTipo.IsPrimaryKey = False
		colvarTipo.IsForeignKey = False
		colvarTipo.IsReadOnly = False
		schemaTable.Columns.Add(colvarTipo)
		
		Dim colvarDataAcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		colvarDataAcesso.ColumnName = "DataAcesso"
		colvarDataAcesso.DataType = DbType.DateTime
		colvarDataAcesso.MaxLength = 0
		colvarDataAcesso.AutoIncrement = False
		colvarDataAcesso.IsNullable = True
		colvarDataAcesso.IsPrimaryKey = False
		colvarDataAcesso.IsForeignKey = False
		colvarDataAcesso.IsReadOnly = False
		schemaTable.Columns.Add(colvarDataAcesso)
		
		Dim colvarPedidoComSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		colvarPedidoComSucesso.ColumnName = "PedidoComSucesso"
		colvarPedidoComSucesso.DataType = DbType.Boolean
		colvarPedidoComSucesso.MaxLength = 0
		colvarPedidoComSucesso.AutoIncrement = False
		colvarPedidoComSucesso.IsNullable = True
		colvarPedidoComSucesso.IsPrimaryKey = False
		colvarPedidoComSucesso.IsForeignKey = False
		colvarPedidoComSucesso.IsReadOnly = False
		schemaTable.Columns.Add(colvarPedidoComSucesso)
		
		Dim colvarErro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		colvarErro.ColumnName = "Erro"
		colvarErro.DataType = DbType.AnsiString
		' Integer.MaxValue declares Erro with no practical length limit. Ficheiro below uses the
		' same setting.
		colvarErro.MaxLength = Integer.MaxValue
		colvarErro.AutoIncrement = False
		colvarErro.IsNullable = True
		colvarErro.IsPrimaryKey = False
		colvarErro.IsForeignKey = False
		colvarErro.IsReadOnly = False
		schemaTable.Columns.Add(colvarErro)
		
		Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		colvarFicheiro.ColumnName = "Ficheiro"
		colvarFicheiro.DataType = DbType.AnsiString
		colvarFicheiro.MaxLength = Integer.MaxValue
		colvarFicheiro.AutoIncrement = False
		colvarFicheiro.IsNullable = True
		colvarFicheiro.IsPrimaryKey = False
		colvarFicheiro.IsForeignKey = False
		colvarFicheiro.IsReadOnly = False
		schemaTable.Columns.Add(colvarFicheiro)
		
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
		colvarCreatedBy.DataType = DbType.AnsiString
		' The user-name audit columns (CreatedBy, ModifiedBy, DeletedBy) all use 250 as their
		' declared length.
		colvarCreatedBy.MaxLength = 250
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
		colvarModifiedBy.MaxLength = 250
		colvarModifiedBy.AutoIncrement = False
		colvarModifiedBy.IsNullable = True
		colvarModifiedBy.IsPrimaryKey = False
		colvarModifiedBy.IsForeignKey = False
		colvarModifiedBy.IsReadOnly = False
		schemaTable.Columns.Add(colvarModifiedBy)
		
		Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		colvarDeletedOn.ColumnName = "DeletedOn"
		colvarDeletedOn.DataType = DbType.DateTime
		colvarDeletedOn.MaxLength = 0
		colvarDeletedOn.AutoIncrement = False
		colvarDeletedOn.IsNullable = True
		colvarDeletedOn.IsPrimaryKey = False
		colvarDeletedOn.IsForeignKey = False
		colvarDeletedOn.IsReadOnly = False
		schemaTable.Columns.Add(colvarDeletedOn)
		
		Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
		colvarDeletedBy.ColumnName = "DeletedBy"
		colvarDeletedBy.DataType = DbType.AnsiString
		colvarDeletedBy.MaxLength = 250
		colvarDeletedBy.AutoIncrement = False
		colvarDeletedBy.IsNullable = True
		colvarDeletedBy.IsPrimaryKey = False
		colvarDeletedBy.IsForeignKey = False
		colvarDeletedBy.IsReadOnly = False
		schemaTable.Columns.Add(colvarDeletedBy)
		
		' The cached BaseSchema and the registration with the provider under "D_LogSIGAUnicard"
		' let Query objects and the provider find this table's columns by name later.
		BaseSchema = schemaTable
		' add this schema to the provider
		' so we can query it later
		DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_LogSIGAUnicard",schemaTable)
		End If
	End Sub
	
	''' <summary>
	''' Creates a SubSonic Query bound to this table's schema. Reading Schema guarantees the schema
	''' has been built first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
#End Region
	
#Region " Props "
	  ''' <summary>
	  ''' The key column. Its attribute name is "Pk_LogSIGAUnicard", while the underlying database
	  ''' column is "PK_LogSIGAUnicard" (see Columns).
	  ''' </summary>
	  <XmlAttribute("Pk_LogSIGAUnicard")> _
	  Public Property Pk_LogSIGAUnicard As Integer
		  Get
			  Return GetColumnValue(Of Integer)(Columns.Pk_LogSIGAUnicard)
		  End Get
		  Set
			  SetColumnValue(Columns.Pk_LogSIGAUnicard, value)
		  End Set
	  End Property
	  
	  <XmlAttribute("Tipo")> _
	  Public Property Tipo As String
		  Get
			  Return GetColumnValue(Of String)(Columns.Tipo)
		  End Get
		  Set
			  SetColumnValue(Columns.Tipo, value)
		  End Set
	  End Property
	  
	  ''' <summary>
	  ''' Nullable in the database but exposed as a non-nullable DateTime. A null column reads back
	  ''' as 1900-01-01, so callers must check DataAcessoHasValue to tell null from a real
	  ''' 1900-01-01 value.
	  ''' </summary>
	  <XmlAttribute("DataAcesso")> _
	  Public Property DataAcesso As DateTime
		  Get
			  If GetColumnValue(Of DateTime?)(Columns.DataAcesso) Is Nothing Then
				  Return New DateTime(1900, 1, 1)
			  Else
				  Return GetColumnValue(Of DateTime?)(Columns.DataAcesso)
			  End If
		  End Get
		  Set
			  SetColumnValue(Columns.DataAcesso, value)
		  End Set
	  End Property
	  
	  ''' <summary>
	  ''' Excluded from XML serialization. The getter reports whether the column is non-null. The
	  ''' setter's False clears the column to null, and True only fills a null column with the
	  ''' 1900-01-01 placeholder.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property DataAcessoHasValue() As Boolean
	  	Get
	  		Return Not (GetColumnValue(Of DateTime?)(Columns.DataAcesso) Is Nothing)
		End Get
		Set
			If value = false Then
				SetColumnValue(Columns.DataAcesso, Nothing)
			Else
				' Example: if DataAcesso already holds 2020-05-01, setting this to True leaves it
				' unchanged; if it is null, it becomes 1900-01-01 and DataAcesso then reads that
				' date.
				If value = True And (GetColumnValue(Of DateTime?)(Columns.DataAcesso) Is Nothing) Then
					SetColumnValue(Columns.DataAcesso, New DateTime(1900, 1, 1))
				End If
			End If
	  	End Set
	  End Property
	  
	  ''' <summary>
	  ''' A null column reads as False, so a missing flag and an explicit False look the same here.
	  ''' Use PedidoComSucessoHasValue to distinguish them.
	  ''' </summary>
	  <XmlAttribute("PedidoComSucesso")> _
	  Public Property PedidoComSucesso As Boolean
		  Get
			  If GetColumnValue(Of Boolean?)(Columns.PedidoComSucesso) Is Nothing Then
				  Return False
			  Else
				  Return GetColumnValue(Of Boolean?)(Columns.PedidoComSucesso)
			  End If
		  End Get
		  Set
			  SetColumnValue(Columns.PedidoComSucesso, value)
		  End Set
	  End Property
	  
	  ''' <summary>
	  ''' Setting True on a null column stores False, which keeps the visible PedidoComSucesso value
	  ''' the same while making HasValue report True.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property PedidoComSucessoHasValue() As Boolean
	  	Get
	  		Return Not (GetColumnValue(Of Boolean?)(Columns.PedidoComSucesso) Is Nothing)
		End Get
		Set
			If value = false Then
				SetColumnValue(Columns.PedidoComSucesso, Nothing)
			Else
				If value = True And (GetColumnValue(Of Boolean?)(Columns.PedidoComSucesso) Is Nothing) Then
					SetColumnValue(Columns.PedidoComSucesso, False)
				End If
			End If
	  	End Set
	  End Property
	  
	  <XmlAttribute("Erro")> _
	  Public Property Erro As String
		  Get
			  Return GetColumnValue(Of String)(Columns.Erro)
		  End Get
		  Set
			  SetColumnValue(Columns.Erro, value)
		  End Set
	  End Property
	  
	  <XmlAttribute("Ficheiro")> _
	  Public Property Ficheiro As String
		  Get
			  Return GetColumnValue(Of String)(Columns.Ficheiro)
		  End Get
		  Set
			  SetColumnValue(Columns.Ficheiro, value)
		  End Set
	  End Property
	  
	  ''' <summary>
	  ''' Same null-to-1900-01-01 mapping as DataAcesso. CreatedOnHasValue is the way to detect a
	  ''' null column.
	  ''' </summary>
	  <XmlAttribute("CreatedOn")> _
	  Public Property CreatedOn As DateTime
		  Get
			  If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
				  Return New DateTime(1900, 1, 1)
			  Else
				  Return GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			  End If
		  End Get
		  Set
			  SetColumnValue(Columns.CreatedOn, value)
		  End Set
	  End Property
	  
	  ''' <summary>
	  ''' False stores null and True fills a null column with 1900-01-01. The DateTime HasValue
	  ''' properties for ModifiedOn and DeletedOn follow the same rule.
	  ''' </summary>
	  <XmlIgnore()> _
	  Public Property CreatedOnHasValue() As Boolean
	  	Get
	  		Return Not (GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing)
		End Get
		Set
			If value = false Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else
				If value = True And (GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End If
	  	End Set
	  End Property
	  
	  <XmlAttribute("CreatedBy")> _
	  Public Property CreatedBy As String
		  Get
			  Return GetColumnValue(Of String)(Columns.CreatedBy)
		  End Get
		  Set
			  SetColumnValue(Columns.CreatedBy, value)
		  End Set
	  End Property
	  
	  ''' <summary>
	  ''' A null ModifiedOn reads as 1900-01-01, so callers use ModifiedOnHasValue to tell a null
	  ''' column apart.
	  ''' </summary>
	  <XmlAttribute("ModifiedOn")> _
	  Public Property ModifiedOn As DateTime
		  Get
			  If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
				  Return New DateTime(1900, 1, 1)
			  Else
				  Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			  End If
		  End Get
		  Set
			  SetColumnValue(Columns.ModifiedOn, value)
		  End Set
	  End Property
	  
	  <XmlIgnore()> _
	  Public Property ModifiedOnHasValue() As Boolean
	  	Get
	  		Return Not (GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing)
		End Get
		Set
			If value = false Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else
				If value = True And (GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End If
	  	End Set
	  End Property
	  
	  <XmlAttribute("ModifiedBy")> _
	  Public Property ModifiedBy As String
		  Get
			  Return GetColumnValue(Of String)(Columns.ModifiedBy)
		  End Get
		  Set
			  SetColumnValue(Columns.ModifiedBy, value)
		  End Set
	  End Property
	  
	  ''' <summary>
	  ''' A null DeletedOn reads as 1900-01-01, so callers use DeletedOnHasValue to tell a null
	  ''' column apart.
	  ''' </summary>
	  <XmlAttribute("DeletedOn")> _
	  Public Property DeletedOn As DateTime
		  Get
			  If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
				  Return New DateTime(1900, 1, 1)
			  Else
				  Return GetColumnValue(Of DateTime?)(Columns.DeletedOn)
			  End If
		  End Get
		  Set
			  SetColumnValue(Columns.DeletedOn, value)
		  End Set
	  End Property
	  
	  <XmlIgnore()> _
	  Public Property DeletedOnHasValue() As Boolean
	  	Get
	  		Return Not (GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing)
		End Get
		Set
			If value = false Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			Else
				If value = True And (GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing) Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End If
	  	End Set
	  End Property
	  
	  <XmlAttribute("DeletedBy")> _
	  Public Property DeletedBy As String
		  Get
			  Return GetColumnValue(Of String)(Columns.DeletedBy)
		  End Get
		  Set
			  SetColumnValue(Columns.DeletedBy, value)
		  End Set
	  End Property
	  
#End Region
	
#Region " Inserts "
    
	''' <summary>
	''' Creates and saves a new row in one call. The key is not passed because the identity column
	''' supplies it. The DateTime and Boolean parameters are non-nullable, so this helper always
	''' writes a concrete value to those columns and cannot store null in them.
	''' </summary>
	Public Shared Sub Insert(varTipo As String,varDataAcesso As DateTime,varPedidoComSucesso As Boolean,varErro As String,varFicheiro As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
		' The parameterless constructor applies defaults and marks the record new, so Save
		' performs an insert.
		Dim newItem As New LogSIGAUnicard()
		newItem.Tipo = varTipo
		newItem.DataAcesso = varDataAcesso
		newItem.PedidoComSucesso = varPedidoComSucesso
		newItem.Erro = varErro
		newItem.Ficheiro = varFicheiro
		newItem.CreatedOn = varCreatedOn
		newItem.CreatedBy = varCreatedBy
		newItem.ModifiedOn = varModifiedOn
		newItem.ModifiedBy = varModifiedBy
		newItem.DeletedOn = varDeletedOn
		newItem.DeletedBy = varDeletedBy
	
		' Outside a web request there is no HttpContext, so the thread principal's identity name
		' is used instead. Inside a request, the HTTP user's name is used. Either name is passed
		' to Save.
		If HttpContext.Current Is Nothing Then
			newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		Else
			newItem.Save(HttpContext.Current.User.Identity.Name)
		End If
	End Sub
	
#End Region

#Region " Updates "
	
	''' <summary>
	''' Overwrites every column of the row identified by varPk_LogSIGAUnicard without loading it
	''' first. Any column the caller does not want changed must therefore be passed with its current
	''' value.
	''' </summary>
	Public Shared Sub Update(varPk_LogSIGAUnicard As Integer,varTipo As String,varDataAcesso As DateTime,varPedidoComSucesso As Boolean,varErro As String,varFicheiro As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
		Dim updatedItem As New LogSIGAUnicard()
		updatedItem.Pk_LogSIGAUnicard = varPk_LogSIGAUnicard
		updatedItem.Tipo = varTipo
		updatedItem.DataAcesso = varDataAcesso
		updatedItem.PedidoComSucesso = varPedidoComSucesso
		updatedItem.Erro = varErro
		updatedItem.Ficheiro = varFicheiro
		updatedItem.CreatedOn = varCreatedOn
		updatedItem.CreatedBy = varCreatedBy
		updatedItem.ModifiedOn = varModifiedOn
		updatedItem.ModifiedBy = varModifiedBy
		updatedItem.DeletedOn = varDeletedOn
		updatedItem.DeletedBy = varDeletedBy
		' Clearing IsNew makes Save treat this instance as an existing row keyed on
		' Pk_LogSIGAUnicard rather than insert it. It must come after the property assignments,
		' because the constructor's MarkNew set the record as new.
		updatedItem.IsNew = False
	
		' Resolves the saving user's name in the same way as Insert.
		If HttpContext.Current Is Nothing Then
			updatedItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		Else
			updatedItem.Save(HttpContext.Current.User.Identity.Name)
		End If
	End Sub
	
#End Region
	
#Region " Columns Struct "
	''' <summary>
	''' These accessors use fixed ordinals. For example, Columns(3) is PedidoComSucesso only because
	''' it is the fourth column added in GetTableSchema. Reordering those Add calls would silently
	''' change what each accessor returns.
	''' </summary>
	Public Shared ReadOnly Property Pk_LogSIGAUnicardColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property TipoColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property DataAcessoColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property PedidoComSucessoColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property ErroColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property FicheiroColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
#End Region

#Region " Columns "
	''' <summary>
	''' Holds the column-name strings used by the property accessors and usable with the
	''' two-argument constructor. Each string must match the ColumnName registered in GetTableSchema
	''' exactly, or the lookup by name would not find the column.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		''' <summary>
		''' Note the uppercase "PK_" in the column name, which differs from the Pk_LogSIGAUnicard
		''' property name.
		''' </summary>
		Public Shared Pk_LogSIGAUnicard As String = "PK_LogSIGAUnicard"
		Public Shared Tipo As String = "Tipo"
		Public Shared DataAcesso As String = "DataAcesso"
		Public Shared PedidoComSucesso As String = "PedidoComSucesso"
		Public Shared Erro As String = "Erro"
		Public Shared Ficheiro As String = "Ficheiro"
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
