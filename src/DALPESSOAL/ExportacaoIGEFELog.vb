' Maps one row of the dbo.ExportacaoIGEFELog table to an object, with typed properties that read
' and write column values by name through the ActiveRecord base class. GetTableSchema builds the
' column list once and registers it with the "SubSonicProviderInovarPessoal" provider. The
' constructors, the Schema property and CreateQuery all go through SetSQLProps, so the schema
' exists before any column is touched. Nullable integer, boolean and date columns are exposed
' twice: a value property that maps NULL to 0, False or 1900-01-01, and a matching HasValue flag
' that tells a stored NULL from a real value. The shared Insert and Update helpers fill every
' property, then save under the current web or thread user name.
Option Strict Off
Imports System
Imports System.Xml.Serialization
Imports InovarMais.Core
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlFragment
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the ExportacaoIGEFELog table.
	''' </summary>
	<Serializable()> _
	Public Class ExportacaoIGEFELog
		Inherits ActiveRecord(Of ExportacaoIGEFELog)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an empty record for a later insert. The schema is built first because
		''' SetDefaults and the column setters need the column list. MarkNew then flags the object
		''' so a later Save runs an insert rather than an update.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults. It applies
		''' ForceDefaults only when useDatabaseDefaults is True, so passing False leaves the column
		''' values as the base class creates them. The record is still marked new either way.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' A single indirection so each loading constructor runs the same default step before its
		''' load call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key value. SetDefaults runs before LoadByKey, so any
		''' column the load does not set keeps its default.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
			
		''' <summary>
		''' Loads a row by matching one column's value instead of the key. columnName should be one
		''' of the names in the Columns structure, which equal the schema's ColumnName values.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Protected and shared, so the constructors and the Schema property reach the same
		''' one-time initialisation. GetTableSchema does the real work.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		    GetTableSchema()
		End Sub
				#End Region
				
			#Region "Schema Accessor"
			''' <summary>
			''' Lazy accessor for the table definition. If no constructor has run yet, it builds the
			''' schema on first read. That lets CreateQuery and the column accessors work on the
			''' type without an instance.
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
			''' Declares every column with its type, length and nullability, in a fixed order. That
			''' order is what the Column accessors near the end of the class rely on: moving a block
			''' here shifts every Schema.Columns(n) index after it.
			''' </summary>
			Private Shared Sub GetTableSchema()           
				' The guard makes the build and the provider registration happen only once, as
				' long as IsSchemaInitialized reports the schema as set.
				If (Not IsSchemaInitialized) Then        
					'Schema declaration
					Dim schemaTable As TableSchema.Table = New TableSchema.Table( "ExportacaoIGEFELog", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
					' Starts with an empty collection, so the column positions are exactly the
					' order of the Add calls below, from 0 to 16.
					schemaTable.Columns = New TableSchema.TableColumnCollection()
					schemaTable.SchemaName = "dbo"
					'columns	
					Dim colvarPk_ExportacaoIGEFELog As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					' The only primary key. Being auto-increment and non-nullable, its value
					' normally comes from the database on insert, not from the caller.
					colvarPk_ExportacaoIGEFELog.ColumnName = "PK_ExportacaoIGEFELog"
					colvarPk_ExportacaoIGEFELog.DataType = DbType.Int32
					colvarPk_ExportacaoIGEFELog.MaxLength = 0
					colvarPk_ExportacaoIGEFELog.AutoIncrement = True
					colvarPk_ExportacaoIGEFELog.IsNullable = False
					colvarPk_ExportacaoIGEFELog.IsPrimaryKey = True
					colvarPk_ExportacaoIGEFELog.IsForeignKey = False
					colvarPk_ExportacaoIGEFELog.IsReadOnly = False
					schemaTable.Columns.Add(colvarPk_ExportacaoIGEFELog)
					
					Dim colvarFk_ExportacaoIGEFE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					' Declared nullable. The Fk_ExportacaoIGEFE property therefore maps a stored
					' NULL to 0, and Fk_ExportacaoIGEFEHasValue tells that apart from a real 0.
					colvarFk_ExportacaoIGEFE.ColumnName = "FK_ExportacaoIGEFE"
					colvarFk_ExportacaoIGEFE.DataType = DbType.Int32
					colvarFk_ExportacaoIGEFE.MaxLength = 0
					colvarFk_ExportacaoIGEFE.AutoIncrement = False
					colvarFk_ExportacaoIGEFE.IsNullable = True
					colvarFk_ExportacaoIGEFE.IsPrimaryKey = False
					colvarFk_ExportacaoIGEFE.IsForeignKey = False
					colvarFk_ExportacaoIGEFE.IsReadOnly = False
					schemaTable.Columns.Add(colvarFk_ExportacaoIGEFE)
					
					Dim colvarVersaoSoftware As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarVersaoSoftware.ColumnName = "VersaoSoftware"
					' AnsiString means non-Unicode text. A limit of 50 applies here and to
					' NomeFicheiro and EnderecoIP, so longer strings may be rejected or cut by the
					' database when saved.
					colvarVersaoSoftware.DataType = DbType.AnsiString
					colvarVersaoSoftware.MaxLength = 50
					colvarVersaoSoftware.AutoIncrement = False
					colvarVersaoSoftware.IsNullable = True
					colvarVersaoSoftware.IsPrimaryKey = False
					colvarVersaoSoftware.IsForeignKey = False
					colvarVersaoSoftware.IsReadOnly = False
					schemaTable.Columns.Add(colvarVersaoSoftware)
					
					Dim colvarRelatorioErros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarRelatorioErros.ColumnName = "RelatorioErros"
					' Binary with a length of Integer.MaxValue declares an unbounded binary
					' column. The same settings are used for Ficheiro, and both map to Byte()
					' properties.
					colvarRelatorioErros.DataType = DbType.Binary
					colvarRelatorioErros.MaxLength = Integer.MaxValue
					colvarRelatorioErros.AutoIncrement = False
					colvarRelatorioErros.IsNullable = True
					colvarRelatorioErros.IsPrimaryKey = False
					colvarRelatorioErros.IsForeignKey = False
					colvarRelatorioErros.IsReadOnly = False
					schemaTable.Columns.Add(colvarRelatorioErros)
					
					Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarFicheiro.ColumnName = "Ficheiro"
					colvarFicheiro.DataType = DbType.Binary
					colvarFicheiro.MaxLength = Integer.MaxValue
					colvarFicheiro.AutoIncrement = False
					colvarFicheiro.IsNullable = True
					colvarFicheiro.IsPrimaryKey = False
					colvarFicheiro.IsForeignKey = False
					colvarFicheiro.IsReadOnly = False
					schemaTable.Columns.Add(colvarFicheiro)
					
					Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarNomeFicheiro.ColumnName = "NomeFicheiro"
					colvarNomeFicheiro.DataType = DbType.AnsiString
					colvarNomeFicheiro.MaxLength = 50
					colvarNomeFicheiro.AutoIncrement = False
					colvarNomeFicheiro.IsNullable = True
					colvarNomeFicheiro.IsPrimaryKey = False
					colvarNomeFicheiro.IsForeignKey = False
					colvarNomeFicheiro.IsReadOnly = False
					schemaTable.Columns.Add(colvarNomeFicheiro)
					
					Dim colvarEnderecoIP As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarEnderecoIP.ColumnName = "EnderecoIP"
					colvarEnderecoIP.DataType = DbType.AnsiString
					colvarEnderecoIP.MaxLength = 50
					colvarEnderecoIP.AutoIncrement = False
					colvarEnderecoIP.IsNullable = True
					colvarEnderecoIP.IsPrimaryKey = False
					colvarEnderecoIP.IsForeignKey = False
					colvarEnderecoIP.IsReadOnly = False
					schemaTable.Columns.Add(colvarEnderecoIP)
					
					Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarUtilizador.ColumnName = "Utilizador"
					colvarUtilizador.DataType = DbType.AnsiString
					' Utilizador allows 255 characters, while CreatedBy, ModifiedBy and DeletedBy
					' below allow 250.
					colvarUtilizador.MaxLength = 255
					colvarUtilizador.AutoIncrement = False
					colvarUtilizador.IsNullable = True
					colvarUtilizador.IsPrimaryKey = False
					colvarUtilizador.IsForeignKey = False
					colvarUtilizador.IsReadOnly = False
					schemaTable.Columns.Add(colvarUtilizador)
					
					Dim colvarEnviouFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarEnviouFicheiro.ColumnName = "EnviouFicheiro"
					colvarEnviouFicheiro.DataType = DbType.Boolean
					colvarEnviouFicheiro.MaxLength = 0
					colvarEnviouFicheiro.AutoIncrement = False
					colvarEnviouFicheiro.IsNullable = True
					colvarEnviouFicheiro.IsPrimaryKey = False
					colvarEnviouFicheiro.IsForeignKey = False
					colvarEnviouFicheiro.IsReadOnly = False
					schemaTable.Columns.Add(colvarEnviouFicheiro)
					
					Dim colvarEnvioComSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarEnvioComSucesso.ColumnName = "EnvioComSucesso"
					colvarEnvioComSucesso.DataType = DbType.Boolean
					colvarEnvioComSucesso.MaxLength = 0
					colvarEnvioComSucesso.AutoIncrement = False
					colvarEnvioComSucesso.IsNullable = True
					colvarEnvioComSucesso.IsPrimaryKey = False
					colvarEnvioComSucesso.IsForeignKey = False
					colvarEnvioComSucesso.IsReadOnly = False
					schemaTable.Columns.Add(colvarEnvioComSucesso)
					
					Dim colvarRelatorioEnvioFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarRelatorioEnvioFicheiro.ColumnName = "RelatorioEnvioFicheiro"
					colvarRelatorioEnvioFicheiro.DataType = DbType.AnsiString
					' Integer.MaxValue as the length makes this an unbounded non-Unicode text
					' column, unlike the 50-character ones above.
					colvarRelatorioEnvioFicheiro.MaxLength = Integer.MaxValue
					colvarRelatorioEnvioFicheiro.AutoIncrement = False
					colvarRelatorioEnvioFicheiro.IsNullable = True
					colvarRelatorioEnvioFicheiro.IsPrimaryKey = False
					colvarRelatorioEnvioFicheiro.IsForeignKey = False
					colvarRelatorioEnvioFicheiro.IsReadOnly = False
					schemaTable.Columns.Add(colvarRelatorioEnvioFicheiro)
					
					Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
					colvarCreatedOn.ColumnName = "CreatedOn"
					' CreatedOn, ModifiedOn and DeletedOn are nullable DateTime columns. Their
					' properties return 1900-01-01 for NULL, so that date cannot be told apart
					' from NULL without the HasValue flag.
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
					
					' BaseSchema is assigned before the provider call, so Schema never rebuilds
					' it. Adding it to the provider under the table name lets later queries
					' against this table find the same column definitions.
					BaseSchema = schemaTable
					'add this schema to the provider
					'so we can query it later
					DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ExportacaoIGEFELog",schemaTable)
				End If
			End Sub
			#End Region
			
			#Region "Query Accessor"
			''' <summary>
			''' Returns a query bound to this table's schema. Reading Schema here ensures the schema
			''' is built even if no instance exists yet.
			''' </summary>
			Public Shared Function CreateQuery() As Query
				Return New Query(Schema)
			End Function
			#End Region
			
			#Region "Property Declarations"
	
						
			<XmlAttribute("Pk_ExportacaoIGEFELog")> _
			Public Property Pk_ExportacaoIGEFELog() As Integer
				Get
					' Reads the key as a plain Integer. The column is non-nullable, so there is no
					' HasValue companion; on a new, unsaved record the value is whatever the base
					' class holds.
					Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoIGEFELog)
				End Get
				Set(ByVal value As Integer)
					SetColumnValue(Columns.Pk_ExportacaoIGEFELog, value)
				End Set
			End Property
			
			''' <summary>
			''' NULL is reported as 0. The setter always writes an Integer, so assigning through
			''' this property never stores NULL; use Fk_ExportacaoIGEFEHasValue = False for that.
			''' </summary>
			<XmlAttribute("Fk_ExportacaoIGEFE")> _
			Public Property Fk_ExportacaoIGEFE() As Integer
				Get
					Dim varFk_ExportacaoIGEFE As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
					If(Not varFk_ExportacaoIGEFE.HasValue) Then
						Return 0
					Else
						Return varFk_ExportacaoIGEFE.Value
					End If
				End Get
				Set(ByVal value As Integer)
					SetColumnValue(Columns.Fk_ExportacaoIGEFE, value)
				End Set
			End Property
			''' <summary>
			''' Excluded from XML so only the value attribute is serialized. A NULL column is
			''' therefore written as 0 when serialized.
			''' </summary>
			<XmlIgnore()> _
			Public Property Fk_ExportacaoIGEFEHasValue() As Boolean
				Get
					Dim varFk_ExportacaoIGEFE As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
					If(varFk_ExportacaoIGEFE.HasValue) Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' The setter works as a three-way switch. False clears the column to NULL.
					' True on a NULL column stores 0, so HasValue reads True afterwards. True on a
					' column that already has a value leaves it unchanged; for example, 7 stays 7.
					Dim varFk_ExportacaoIGEFE As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
					If(Not value) Then
						SetColumnValue(Columns.Fk_ExportacaoIGEFE, Nothing)
						Return
					End If
					' Reached only when value is True, so the And test reduces to checking that
					' the column is NULL.
					If(value And (Not varFk_ExportacaoIGEFE.HasValue)) Then
						SetColumnValue(Columns.Fk_ExportacaoIGEFE, 0)
						Return
					End If
				End Set
			End Property
			
			<XmlAttribute("VersaoSoftware")> _
			Public Property VersaoSoftware() As String
				Get
					Return GetColumnValue(Of String)(Columns.VersaoSoftware)
				End Get
				Set(ByVal value As String)
					SetColumnValue(Columns.VersaoSoftware, value)
				End Set
			End Property
			
			''' <summary>
			''' Byte() properties serialized as XML attributes are written as base64 text by
			''' XmlSerializer, so a large Ficheiro or RelatorioErros makes a very long attribute.
			''' </summary>
			<XmlAttribute("RelatorioErros")> _
			Public Property RelatorioErros() As Byte()
				Get
					Return GetColumnValue(Of Byte())(Columns.RelatorioErros)
				End Get
				Set(ByVal value As Byte())
					SetColumnValue(Columns.RelatorioErros, value)
				End Set
			End Property
			
			<XmlAttribute("Ficheiro")> _
			Public Property Ficheiro() As Byte()
				Get
					Return GetColumnValue(Of Byte())(Columns.Ficheiro)
				End Get
				Set(ByVal value As Byte())
					SetColumnValue(Columns.Ficheiro, value)
				End Set
			End Property
			
			<XmlAttribute("NomeFicheiro")> _
			Public Property NomeFicheiro() As String
				Get
					Return GetColumnValue(Of String)(Columns.NomeFicheiro)
				End Get
				Set(ByVal value As String)
					SetColumnValue(Columns.NomeFicheiro, value)
				End Set
			End Property
			
			<XmlAttribute("EnderecoIP")> _
			Public Property EnderecoIP() As String
				Get
					Return GetColumnValue(Of String)(Columns.EnderecoIP)
				End Get
				Set(ByVal value As String)
					SetColumnValue(Columns.EnderecoIP, value)
				End Set
			End Property
			
			<XmlAttribute("Utilizador")> _
			Public Property Utilizador() As String
				Get
					Return GetColumnValue(Of String)(Columns.Utilizador)
				End Get
				Set(ByVal value As String)
					SetColumnValue(Columns.Utilizador, value)
				End Set
			End Property
			
			<XmlAttribute("EnviouFicheiro")> _
			Public Property EnviouFicheiro() As Boolean
				Get
					' A NULL column reads as False, the same as a stored False. Callers that must
					' tell "not recorded" from "did not send" should check EnviouFicheiroHasValue
					' first.
					Dim varEnviouFicheiro As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnviouFicheiro)
					If(Not varEnviouFicheiro.HasValue) Then
						Return False
					Else
						Return varEnviouFicheiro.Value
					End If
				End Get
				Set(ByVal value As Boolean)
					SetColumnValue(Columns.EnviouFicheiro, value)
				End Set
			End Property
			<XmlIgnore()> _
			Public Property EnviouFicheiroHasValue() As Boolean
				Get
					Dim varEnviouFicheiro As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnviouFicheiro)
					If(varEnviouFicheiro.HasValue) Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' Same switch as the other HasValue setters: False stores NULL, True on NULL
					' stores False, and True on a stored value keeps it.
					Dim varEnviouFicheiro As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnviouFicheiro)
					If(Not value) Then
						SetColumnValue(Columns.EnviouFicheiro, Nothing)
						Return
					End If
					If(value And (Not varEnviouFicheiro.HasValue)) Then
						SetColumnValue(Columns.EnviouFicheiro, False)
						Return
					End If
				End Set
			End Property
			
			<XmlAttribute("EnvioComSucesso")> _
			Public Property EnvioComSucesso() As Boolean
				Get
					' As with EnviouFicheiro, NULL and False both read as False here. The setter
					' always stores a non-NULL Boolean.
					Dim varEnvioComSucesso As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
					If(Not varEnvioComSucesso.HasValue) Then
						Return False
					Else
						Return varEnvioComSucesso.Value
					End If
				End Get
				Set(ByVal value As Boolean)
					SetColumnValue(Columns.EnvioComSucesso, value)
				End Set
			End Property
			<XmlIgnore()> _
			Public Property EnvioComSucessoHasValue() As Boolean
				Get
					Dim varEnvioComSucesso As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
					If(varEnvioComSucesso.HasValue) Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' False clears the column to NULL. True fills a NULL column with False and
					' leaves an existing True or False as it is.
					Dim varEnvioComSucesso As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
					If(Not value) Then
						SetColumnValue(Columns.EnvioComSucesso, Nothing)
						Return
					End If
					If(value And (Not varEnvioComSucesso.HasValue)) Then
						SetColumnValue(Columns.EnvioComSucesso, False)
						Return
					End If
				End Set
			End Property
			
			<XmlAttribute("RelatorioEnvioFicheiro")> _
			Public Property RelatorioEnvioFicheiro() As String
				Get
					Return GetColumnValue(Of String)(Columns.RelatorioEnvioFicheiro)
				End Get
				Set(ByVal value As String)
					SetColumnValue(Columns.RelatorioEnvioFicheiro, value)
				End Set
			End Property
			
			<XmlAttribute("CreatedOn")> _
			Public Property CreatedOn() As DateTime
				Get
					' 1900-01-01 is returned when the column is NULL. Reading and writing the
					' value back through this property turns a NULL into a real stored 1900-01-01.
					Dim varCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
					If(Not varCreatedOn.HasValue) Then
						Return New DateTime(1900, 01, 01)
					Else
						Return varCreatedOn.Value
					End If
				End Get
				Set(ByVal value As DateTime)
					SetColumnValue(Columns.CreatedOn, value)
				End Set
			End Property
			<XmlIgnore()> _
			Public Property CreatedOnHasValue() As Boolean
				Get
					Dim varCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
					If(varCreatedOn.HasValue) Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' True on a NULL column stores 1900-01-01, the same date the getter returns
					' for NULL, so the visible value does not change. Only HasValue and the stored
					' row differ.
					Dim varCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
					If(Not value) Then
						SetColumnValue(Columns.CreatedOn, Nothing)
						Return
					End If
					If(value And (Not varCreatedOn.HasValue)) Then
						SetColumnValue(Columns.CreatedOn, New DateTime(1900, 01, 01))
						Return
					End If
				End Set
			End Property
			
			<XmlAttribute("CreatedBy")> _
			Public Property CreatedBy() As String
				Get
					Return GetColumnValue(Of String)(Columns.CreatedBy)
				End Get
				Set(ByVal value As String)
					SetColumnValue(Columns.CreatedBy, value)
				End Set
			End Property
			
			<XmlAttribute("ModifiedOn")> _
			Public Property ModifiedOn() As DateTime
				Get
					' Same 1900-01-01 substitution for NULL as CreatedOn. Check ModifiedOnHasValue
					' when the difference matters.
					Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
					If(Not varModifiedOn.HasValue) Then
						Return New DateTime(1900, 01, 01)
					Else
						Return varModifiedOn.Value
					End If
				End Get
				Set(ByVal value As DateTime)
					SetColumnValue(Columns.ModifiedOn, value)
				End Set
			End Property
			<XmlIgnore()> _
			Public Property ModifiedOnHasValue() As Boolean
				Get
					Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
					If(varModifiedOn.HasValue) Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' False stores NULL, True on NULL stores 1900-01-01, and True on a set date
					' keeps that date.
					Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
					If(Not value) Then
						SetColumnValue(Columns.ModifiedOn, Nothing)
						Return
					End If
					If(value And (Not varModifiedOn.HasValue)) Then
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 01, 01))
						Return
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
					' NULL reads as 1900-01-01, so a record whose DeletedOn is NULL and one
					' holding that exact date look the same through this property.
					Dim varDeletedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
					If(Not varDeletedOn.HasValue) Then
						Return New DateTime(1900, 01, 01)
					Else
						Return varDeletedOn.Value
					End If
				End Get
				Set(ByVal value As DateTime)
					SetColumnValue(Columns.DeletedOn, value)
				End Set
			End Property
			<XmlIgnore()> _
			Public Property DeletedOnHasValue() As Boolean
				Get
					Dim varDeletedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
					If(varDeletedOn.HasValue) Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' False sets the column to NULL. True fills only a NULL column, with
					' 1900-01-01.
					Dim varDeletedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
					If(Not value) Then
						SetColumnValue(Columns.DeletedOn, Nothing)
						Return
					End If
					If(value And (Not varDeletedOn.HasValue)) Then
						SetColumnValue(Columns.DeletedOn, New DateTime(1900, 01, 01))
						Return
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
			
		#Region "ForeignKey Properties"

		#End Region
			
			
		#Region "ActiveRecord Methods"
		''' <summary>
		''' Builds a new record and saves it in one call. Every nullable integer, boolean and date
		''' parameter is a non-nullable type, so the row never gets NULL in those columns. For
		''' example, passing New DateTime(1900, 1, 1) for DeletedOn stores that date, and passing
		''' False for EnvioComSucesso stores False. The primary key is not a parameter; it is left
		''' to the database.
		''' </summary>
		Public Shared Sub Insert( varFk_ExportacaoIGEFE As Integer , varVersaoSoftware As String , varRelatorioErros As Byte() , varFicheiro As Byte() , varNomeFicheiro As String , varEnderecoIP As String , varUtilizador As String , varEnviouFicheiro As Boolean , varEnvioComSucesso As Boolean , varRelatorioEnvioFicheiro As String , varCreatedOn As DateTime , varCreatedBy As String , varModifiedOn As DateTime , varModifiedBy As String , varDeletedOn As DateTime , varDeletedBy As String  )
			Dim item As New ExportacaoIGEFELog()

			item.Fk_ExportacaoIGEFE = varFk_ExportacaoIGEFE

			item.VersaoSoftware = varVersaoSoftware

			item.RelatorioErros = varRelatorioErros

			item.Ficheiro = varFicheiro

			item.NomeFicheiro = varNomeFicheiro

			item.EnderecoIP = varEnderecoIP

			item.Utilizador = varUtilizador

			item.EnviouFicheiro = varEnviouFicheiro

			item.EnvioComSucesso = varEnvioComSucesso

			item.RelatorioEnvioFicheiro = varRelatorioEnvioFicheiro

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			
			' The name passed to Save comes from the web request's user when code runs inside an
			' HTTP request. Otherwise it comes from the thread's current principal. Both paths
			' read Identity.Name directly.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Builds a fresh object rather than loading the existing row. Every column must be passed,
		''' and each one is overwritten with the given value, including the audit fields. Like
		''' Insert, it cannot write NULL into the nullable integer, boolean or date columns.
		''' </summary>
		Public Shared Sub Update( varPk_ExportacaoIGEFELog As Integer, varFk_ExportacaoIGEFE As Integer , varVersaoSoftware As String , varRelatorioErros As Byte() , varFicheiro As Byte() , varNomeFicheiro As String , varEnderecoIP As String , varUtilizador As String , varEnviouFicheiro As Boolean , varEnvioComSucesso As Boolean , varRelatorioEnvioFicheiro As String , varCreatedOn As DateTime , varCreatedBy As String , varModifiedOn As DateTime , varModifiedBy As String , varDeletedOn As DateTime , varDeletedBy As String  )
			Dim item As New ExportacaoIGEFELog()
			' The key set here picks which row the save targets, since the object was never loaded
			' from the database.
			item.Pk_ExportacaoIGEFELog = varPk_ExportacaoIGEFELog
			item.Fk_ExportacaoIGEFE = varFk_ExportacaoIGEFE

			item.VersaoSoftware = varVersaoSoftware

			item.RelatorioErros = varRelatorioErros

			item.Ficheiro = varFicheiro

			item.NomeFicheiro = varNomeFicheiro

			item.EnderecoIP = varEnderecoIP

			item.Utilizador = varUtilizador

			item.EnviouFicheiro = varEnviouFicheiro

			item.EnvioComSucesso = varEnvioComSucesso

			item.RelatorioEnvioFicheiro = varRelatorioEnvioFicheiro

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			
			' Clears the new flag set by the parameterless constructor, so Save issues an update
			' for the row with varPk_ExportacaoIGEFELog instead of inserting a new one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
	
	
		#Region "Columns Struct"
		Public Shared ReadOnly Property Pk_ExportacaoIGEFELogColumn() As TableSchema.TableColumn
			Get
				' Indexed by position, not by name. Index 0 matches the first Add call in
				' GetTableSchema, so these accessors stay correct only while the Add order there
				' is unchanged.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ExportacaoIGEFEColumn() As TableSchema.TableColumn
			Get
				' Position 1 is FK_ExportacaoIGEFE. Indices up to 16 follow the same order as the
				' Add calls: VersaoSoftware at 2, through DeletedBy at 16.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property VersaoSoftwareColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property RelatorioErrosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property EnviouFicheiroColumn() As TableSchema.TableColumn
			Get
				' Position 8 is EnviouFicheiro and position 9 is EnvioComSucesso, matching the two
				' Boolean blocks added in that order.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property EnvioComSucessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property RelatorioEnvioFicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Positions 11 to 16 are the six audit columns, in the order CreatedOn, CreatedBy,
				' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		#End Region	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names used as keys by GetColumnValue, SetColumnValue and LoadByParam.
		''' Each string must equal the ColumnName given in GetTableSchema, or reads and writes by
		''' that name will not find the column.
		''' </summary>
		Public Structure Columns
			
			 Dim x As Integer
			 ''' <summary>
			 ''' The string uses the schema's "PK_" casing, while the property is named
			 ''' Pk_ExportacaoIGEFELog. The same holds for "FK_ExportacaoIGEFE" on the next line.
			 ''' </summary>
			 Public Shared Pk_ExportacaoIGEFELog As string =  "PK_ExportacaoIGEFELog"
			 Public Shared Fk_ExportacaoIGEFE As string =  "FK_ExportacaoIGEFE"
			 Public Shared VersaoSoftware As string =  "VersaoSoftware"
			 Public Shared RelatorioErros As string =  "RelatorioErros"
			 Public Shared Ficheiro As string =  "Ficheiro"
			 Public Shared NomeFicheiro As string =  "NomeFicheiro"
			 Public Shared EnderecoIP As string =  "EnderecoIP"
			 Public Shared Utilizador As string =  "Utilizador"
			 Public Shared EnviouFicheiro As string =  "EnviouFicheiro"
			 Public Shared EnvioComSucesso As string =  "EnvioComSucesso"
			 Public Shared RelatorioEnvioFicheiro As string =  "RelatorioEnvioFicheiro"
			 Public Shared CreatedOn As string =  "CreatedOn"
			 Public Shared CreatedBy As string =  "CreatedBy"
			 Public Shared ModifiedOn As string =  "ModifiedOn"
			 Public Shared ModifiedBy As string =  "ModifiedBy"
			 Public Shared DeletedOn As string =  "DeletedOn"
			 Public Shared DeletedBy As string =  "DeletedBy"
						
		End Structure
		#End Region
		
	End Class
End Namespace
