' Maps one row of the PessoalEscaloes table in the dbo schema to an object built on SubSonic's
' ActiveRecord base. A shared step builds the table's column list once, stores it in BaseSchema
' and registers it with the data provider. Every constructor runs that step before it applies
' defaults or loads a row, and the Schema, CreateQuery and *Column accessors read from the same
' shared schema. The typed properties read and write column values by the names held in the
' Columns structure, and they turn database nulls into 0 or 1 January 1900; paired HasValue
' properties tell a real value from that placeholder. The shared Insert and Update methods fill an
' item from loose arguments and save it under the current web or thread user name.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the PessoalEscaloes table.
	''' </summary>
	<Serializable()> _
	Public Class PessoalEscalo
		Inherits ActiveRecord(Of PessoalEscalo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Default constructor: the schema is built first, then defaults are applied, then the item
		''' is marked new so that a later Save inserts a row instead of updating one.
		''' </summary>
		Public Sub New()
			' This call must come before defaults or loading, because both work against the column
			' list that it builds.
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults False, no defaults are applied at all; with True, ForceDefaults
		''' is used instead of the SetDefaults path that the other constructors take.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' A thin wrapper so that every loading constructor applies the same defaults before a load
		''' replaces them.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key equals keyID, after the schema and defaults are in
		''' place.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row by matching one column, named as in the Columns structure, against
		''' columnValue.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Safe to call repeatedly, because GetTableSchema builds only while IsSchemaInitialized is
		''' false, so each constructor can call it without rebuilding the schema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		
		#Region "Schema Accessor"
		
		''' <summary>
		''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
		''' *Column accessors work before any instance exists.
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
		''' Adds nine column definitions in a fixed order; the *Column accessors below index into
		''' this list by position, so inserting or reordering a column here shifts every one of
		''' them.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If ( Not IsSchemaInitialized ) Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("PessoalEscaloes", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				tblSchema.Columns = new TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkPessoalEscaloes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPkPessoalEscaloes.ColumnName = "PK_PessoalEscaloes"
				colvarPkPessoalEscaloes.DataType = DbType.Int32
				colvarPkPessoalEscaloes.MaxLength = 0
				' Identity primary key: the database assigns its value, which is why Insert leaves
				' it unset and Update must supply it.
				colvarPkPessoalEscaloes.AutoIncrement = true
				colvarPkPessoalEscaloes.IsNullable = false
				colvarPkPessoalEscaloes.IsPrimaryKey = true
				colvarPkPessoalEscaloes.IsForeignKey = false
				colvarPkPessoalEscaloes.IsReadOnly = false
				tblSchema.Columns.Add(colvarPkPessoalEscaloes)
				
				' Both Int32 keys that follow are nullable and are not flagged as foreign keys, so
				' this schema declares no relation for them.
				Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = false
				colvarIDFuncionario.IsNullable = true
				colvarIDFuncionario.IsPrimaryKey = false
				colvarIDFuncionario.IsForeignKey = false
				colvarIDFuncionario.IsReadOnly = false
				tblSchema.Columns.Add(colvarIDFuncionario)
				
				Dim colvarIDEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarIDEscalao.ColumnName = "IDEscalao"
				colvarIDEscalao.DataType = DbType.Int32
				colvarIDEscalao.MaxLength = 0
				colvarIDEscalao.AutoIncrement = false
				colvarIDEscalao.IsNullable = true
				colvarIDEscalao.IsPrimaryKey = false
				colvarIDEscalao.IsForeignKey = false
				colvarIDEscalao.IsReadOnly = false
				tblSchema.Columns.Add(colvarIDEscalao)
				
				Dim colvarDataAlteracao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDataAlteracao.ColumnName = "DataAlteracao"
				colvarDataAlteracao.DataType = DbType.DateTime
				colvarDataAlteracao.MaxLength = 0
				colvarDataAlteracao.AutoIncrement = false
				colvarDataAlteracao.IsNullable = true
				colvarDataAlteracao.IsPrimaryKey = false
				colvarDataAlteracao.IsForeignKey = false
				colvarDataAlteracao.IsReadOnly = false
				tblSchema.Columns.Add(colvarDataAlteracao)
				
				Dim colvarDataPrevista As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDataPrevista.ColumnName = "DataPrevista"
				colvarDataPrevista.DataType = DbType.DateTime
				colvarDataPrevista.MaxLength = 0
				colvarDataPrevista.AutoIncrement = false
				colvarDataPrevista.IsNullable = true
				colvarDataPrevista.IsPrimaryKey = false
				colvarDataPrevista.IsForeignKey = false
				colvarDataPrevista.IsReadOnly = false
				tblSchema.Columns.Add(colvarDataPrevista)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				tblSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' AnsiString with MaxLength 100 describes a non-Unicode text column of up to 100
				' characters; ModifiedBy below uses the same settings.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				tblSchema.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is assigned before registration, so from here on Schema returns this
				' table without rebuilding it.
				BaseSchema = tblSchema
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalEscaloes",tblSchema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a SubSonic Query bound to this table; reading Schema builds the schema first if
		''' no instance has done so yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' The primary key is non-nullable and is read directly with no null mapping; each
		''' XmlAttribute makes its property serialize as an XML attribute of the given name.
		''' </summary>
		<XmlAttribute("Pk_PessoalEscaloes")> _
		Public Property Pk_PessoalEscaloes() As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_PessoalEscaloes)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_PessoalEscaloes, value)
			End Set
		End Property
		  
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario() As Integer 
			Get
				' A database null comes back as Nothing and is reported as 0, so a returned 0 is
				' ambiguous; IDFuncionarioHasValue separates the two cases.
				Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
				If varResult Is Nothing Then
					Return 0
				End If
				Return varResult.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps this flag out of the XML form. The getter is true only when the column
		''' is non-null; setting False writes null, and setting True writes 0 only when the column
		''' is null, so an existing value is kept.
		''' </summary>
		<XmlIgnore()>
		Public Property IDFuncionarioHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.IDFuncionario) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
				
				' Example: with the column null, setting True stores 0; with the column at 7,
				' setting True leaves 7; setting False clears either one to null.
				If Not value Then
					SetColumnValue(Columns.IDFuncionario, Nothing)
				ElseIf value And varValue Is Nothing Then
					SetColumnValue(Columns.IDFuncionario, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("IDEscalao")> _
		Public Property IDEscalao() As Integer 
			Get
				' Same null-to-0 mapping as IDFuncionario; use IDEscalaoHasValue to tell a stored
				' 0 from a null.
				Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.IDEscalao)
				If varResult Is Nothing Then
					Return 0
				End If
				Return varResult.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDEscalao, value)
			End Set
		End Property
		
		''' <summary>
		''' Same rules as IDFuncionarioHasValue, applied to the IDEscalao column.
		''' </summary>
		<XmlIgnore()>
		Public Property IDEscalaoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.IDEscalao) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDEscalao)
				
				If Not value Then
					SetColumnValue(Columns.IDEscalao, Nothing)
				ElseIf value And varValue Is Nothing Then
					SetColumnValue(Columns.IDEscalao, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("DataAlteracao")> _
		Public Property DataAlteracao() As DateTime 
			Get
				' A null date reads as 1 January 1900, so that date cannot be told apart from null
				' without DataAlteracaoHasValue.
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataAlteracao)
				If varResult Is Nothing Then
					Return New DateTime(1900, 1, 1)
				End If
				Return varResult.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataAlteracao, value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property DataAlteracaoHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DataAlteracao) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataAlteracao)
				
				If Not value Then
					SetColumnValue(Columns.DataAlteracao, Nothing)
				ElseIf value And varValue Is Nothing Then
					' Setting the flag on a null date stores the same 1900-01-01 placeholder that
					' the getter would have returned, which turns it into a real stored value.
					SetColumnValue(Columns.DataAlteracao, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("DataPrevista")> _
		Public Property DataPrevista() As DateTime 
			Get
				' Same null-to-1900-01-01 mapping as DataAlteracao, applied to DataPrevista.
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataPrevista)
				If varResult Is Nothing Then
					Return New DateTime(1900, 1, 1)
				End If
				Return varResult.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataPrevista, value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property DataPrevistaHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DataPrevista) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataPrevista)
				
				If Not value Then
					SetColumnValue(Columns.DataPrevista, Nothing)
				ElseIf value And varValue Is Nothing Then
					SetColumnValue(Columns.DataPrevista, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime 
			Get
				' The audit date follows the same placeholder rule; CreatedOnHasValue reports
				' whether a real value is stored.
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If varResult Is Nothing Then
					Return New DateTime(1900, 1, 1)
				End If
				Return varResult.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And varValue Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String 
			Get
				' String columns have no HasValue pair; the getter returns whatever GetColumnValue
				' yields for the column.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime 
			Get
				' Same 1900-01-01 placeholder rule as the other nullable dates.
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If varResult Is Nothing Then
					Return New DateTime(1900, 1, 1)
				End If
				Return varResult.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And varValue Is Nothing Then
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
		
		#Region "Shared DB Methods"
				
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varIDFuncionario As Integer, ByVal varIDEscalao As Integer, ByVal varDataAlteracao As DateTime, ByVal varDataPrevista As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' The parameterless constructor marks the item new, so Save inserts it; the primary
			' key is left for the database identity to assign.
			Dim item As New PessoalEscalo()
			
			
				' Every argument is assigned, so through this method the nullable int and date
				' columns are written as the given value, such as 0 or a date, and never as null.
				item.IDFuncionario = varIDFuncionario
			
			
				item.IDEscalao = varIDEscalao
			
			
				item.DataAlteracao = varDataAlteracao
			
			
				item.DataPrevista = varDataPrevista
			
			
				item.CreatedOn = varCreatedOn
			
			
				item.CreatedBy = varCreatedBy
			
			
				item.ModifiedOn = varModifiedOn
			
			
				item.ModifiedBy = varModifiedBy
			
		    
			' Inside a web request the user name comes from HttpContext; otherwise it comes from
			' the thread principal, and Save receives whichever identity is current.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_PessoalEscaloes As Integer, ByVal varIDFuncionario As Integer, ByVal varIDEscalao As Integer, ByVal varDataAlteracao As DateTime, ByVal varDataPrevista As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' Builds a fresh item instead of loading the existing row, so every column, including
			' CreatedOn and CreatedBy, is overwritten with the arguments given.
			Dim item As New PessoalEscalo()
			
				' The key chooses which row the save targets, and it must name an existing record.
				item.Pk_PessoalEscaloes = varPk_PessoalEscaloes
			
				item.IDFuncionario = varIDFuncionario
			
				item.IDEscalao = varIDEscalao
			
				item.DataAlteracao = varDataAlteracao
			
				item.DataPrevista = varDataPrevista
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
	        ' The constructor marked the item new; clearing IsNew makes Save issue an update for
	        ' the key set above instead of an insert.
	        item.IsNew = false
	        ' The user name is chosen the same way as in Insert: HttpContext when present,
	        ' otherwise the thread principal.
	        If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Columns Struct"
		Public Shared ReadOnly Property Pk_PessoalEscaloesColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the first column added in GetTableSchema, the identity key.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				' Index 1 matches the second column added, IDFuncionario.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDEscalaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataAlteracaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataPrevistaColumn() As TableSchema.TableColumn
			Get
				' Index 4 matches DataPrevista, the fifth column added.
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
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				' Index 8 is the last of the nine columns; each index here depends on the order in
				' which GetTableSchema adds them.
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region
		#Region "Columns Struct"
		''' <summary>
		''' The shared string fields hold the database column names that the property getters and
		''' setters pass as keys; Pk_PessoalEscaloes holds "PK_PessoalEscaloes", capitalized
		''' differently from the property name.
		''' </summary>
		Public Structure Columns
			
			 Public x As Integer
			 Public Shared Pk_PessoalEscaloes As String = "PK_PessoalEscaloes"
			 Public Shared IDFuncionario As String = "IDFuncionario"
			 Public Shared IDEscalao As String = "IDEscalao"
			 Public Shared DataAlteracao As String = "DataAlteracao"
			 Public Shared DataPrevista As String = "DataPrevista"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
		#End Region
		
	End Class
End Namespace
