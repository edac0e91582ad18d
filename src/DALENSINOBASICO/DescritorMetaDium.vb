' Maps one row of the CA_DescritorMetaDia table, reached through the SubSonicProviderEnsinoBasico
' data provider, onto a SubSonic ActiveRecord object. The first constructor call or Schema access
' builds the column list once and registers it with the provider. Typed properties then read and
' write column values through the name strings kept in the Columns structure. The position-based
' column accessors at the end depend on the order in which that list is built. Nullable columns
' expose a plain value that falls back to 0, False or 1 January 1900, plus a HasValue flag that
' reads or clears the underlying null. The shared Insert and Update helpers fill every column from
' their arguments and save under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Web.Security
Imports System.Xml.Serialization


Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Active record for one CA_DescritorMetaDia row; column values live in the base class and are
	''' reached only by column name, so the names in Columns must match the ones given to the
	''' schema.
	''' </summary>
	<Serializable()> _
	Public Class DescritorMetaDium
		Inherits ActiveRecord(Of DescritorMetaDium)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Every constructor calls SetSQLProps first, so the shared schema exists before any
		''' default, load or column access touches it. This one applies the class defaults and marks
		''' the object as a new, unsaved row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults; with True it applies
		''' the database-side defaults instead, and with False the columns start without either set
		''' of defaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Thin wrapper so the loading constructors and the parameterless one share the same
		''' default-setting step.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Defaults are set before LoadByKey, so any column the load does not fill keeps its
		''' default value.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose columnName column equals columnValue; columnName should be one of
		''' the database names held in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared and idempotent: repeated calls only rebuild when the schema is not yet
		''' initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Lazily builds the schema on first access, so shared helpers such as CreateQuery and the
		''' column accessors work even before any instance has been constructed.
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
		''' Builds the table description only once per process; later calls see IsSchemaInitialized
		''' and do nothing.
		''' </summary>
		Private Shared Sub GetTableSchema()
			
			' The guard keeps the provider from receiving a second AddSchema for the same table
			' name on later constructor calls.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("CA_DescritorMetaDia", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_DescritorMetaDia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Identity primary key: AutoIncrement True and IsNullable False, so new rows get
				' their key from the database and Insert never sets it.
				colvarPk_DescritorMetaDia.ColumnName = "PK_DescritorMetaDia"
				colvarPk_DescritorMetaDia.DataType = DbType.Int32
				colvarPk_DescritorMetaDia.MaxLength = 0
				colvarPk_DescritorMetaDia.AutoIncrement = True
				colvarPk_DescritorMetaDia.IsNullable = False
				colvarPk_DescritorMetaDia.IsPrimaryKey = True
				colvarPk_DescritorMetaDia.IsForeignKey = False
				colvarPk_DescritorMetaDia.IsReadOnly = False
				
				schema.Columns.Add(colvarPk_DescritorMetaDia)
				
				Dim colvarFk_DescritorMetaMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The remaining columns are all nullable, which is why their typed properties fall
				' back to a default value and carry a matching HasValue flag.
				colvarFk_DescritorMetaMes.ColumnName = "FK_DescritorMetaMes"
				colvarFk_DescritorMetaMes.DataType = DbType.Int32
				colvarFk_DescritorMetaMes.MaxLength = 0
				colvarFk_DescritorMetaMes.AutoIncrement = False
				colvarFk_DescritorMetaMes.IsNullable = True
				colvarFk_DescritorMetaMes.IsPrimaryKey = False
				colvarFk_DescritorMetaMes.IsForeignKey = False
				colvarFk_DescritorMetaMes.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_DescritorMetaMes)
				
				Dim colvarDia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDia.ColumnName = "Dia"
				colvarDia.DataType = DbType.Int32
				colvarDia.MaxLength = 0
				colvarDia.AutoIncrement = False
				colvarDia.IsNullable = True
				colvarDia.IsPrimaryKey = False
				colvarDia.IsForeignKey = False
				colvarDia.IsReadOnly = False
				
				schema.Columns.Add(colvarDia)
				
				Dim colvarAtivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAtivo.ColumnName = "Ativo"
				colvarAtivo.DataType = DbType.Boolean
				colvarAtivo.MaxLength = 0
				colvarAtivo.AutoIncrement = False
				colvarAtivo.IsNullable = True
				colvarAtivo.IsPrimaryKey = False
				colvarAtivo.IsForeignKey = False
				colvarAtivo.IsReadOnly = False
				
				schema.Columns.Add(colvarAtivo)
				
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
				' The two audit name columns are AnsiString limited to 50 characters, so longer
				' user names do not fit the declared column size.
				colvarCreatedBy.DataType = DbType.AnsiString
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
				
				Dim colvarDiaDoAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiaDoAno.ColumnName = "DiaDoAno"
				colvarDiaDoAno.DataType = DbType.DateTime
				colvarDiaDoAno.MaxLength = 0
				colvarDiaDoAno.AutoIncrement = False
				colvarDiaDoAno.IsNullable = True
				colvarDiaDoAno.IsPrimaryKey = False
				colvarDiaDoAno.IsForeignKey = False
				colvarDiaDoAno.IsReadOnly = False
				
				schema.Columns.Add(colvarDiaDoAno)
				
				Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Turma.ColumnName = "FK_Turma"
				colvarFk_Turma.DataType = DbType.Int32
				colvarFk_Turma.MaxLength = 0
				colvarFk_Turma.AutoIncrement = False
				colvarFk_Turma.IsNullable = True
				colvarFk_Turma.IsPrimaryKey = False
				colvarFk_Turma.IsForeignKey = False
				colvarFk_Turma.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Turma)
				
				' BaseSchema is set and then registered under the table name with the provider, so
				' queries built from the name can resolve it. The insertion order above fixes the
				' indexes 0 to 9 used by the Schema Accessor properties.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_DescritorMetaDia",schema)
			End If
			
		End Sub
		
		''' <summary>
		''' Going through Schema rather than BaseSchema guarantees the schema is built before the
		''' query is created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Identity key; after Save of a new row the database supplies it, and Update relies on it
		''' being set to target the existing row.
		''' </summary>
		<XmlAttribute("Pk_DescritorMetaDia")> _
		Public Property Pk_DescritorMetaDia() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_DescritorMetaDia)
			End Get
			Set
				SetColumnValue(Columns.Pk_DescritorMetaDia, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Fk_DescritorMetaMes")> _
		Public Property Fk_DescritorMetaMes() As Integer
			Get
				' A null column reads as 0, so 0 cannot be told apart from null here; use
				' Fk_DescritorMetaMesHasValue for that.
				Dim resultValue As Integer = 0
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMetaMes)
				If temp IsNot Nothing AndAlso temp.HasValue Then
					resultValue = temp.Value
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.Fk_DescritorMetaMes, value)
			End Set
		End Property
		
		''' <summary>
		''' Not serialized to XML; it only exposes or changes the null state of the
		''' FK_DescritorMetaMes column.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DescritorMetaMesHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMetaMes) IsNot Nothing Then
					Return True
				Else
		    		Return False
				End If
			End Get
			Set
				' Read current value so that setting True does not overwrite a value that is
				' already present.
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMetaMes)
				' False writes a database null; True writes 0 only when the column is currently
				' null. Example: column null, set True, then column holds 0 and HasValue reads
				' True; column 7, set True, stays 7.
				If Not value Then
					SetColumnValue(Columns.Fk_DescritorMetaMes, Nothing)
				ElseIf value _
					 AndAlso Not temp IsNot Nothing _
					 AndAlso Not temp.HasValue Then
					SetColumnValue(Columns.Fk_DescritorMetaMes, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Same pattern as Fk_DescritorMetaMes: a null Dia reads as 0 and DiaHasValue distinguishes
		''' the two cases.
		''' </summary>
		<XmlAttribute("Dia")> _
		Public Property Dia() As Integer
			Get
				Dim resultValue As Integer = 0
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dia)
				If temp IsNot Nothing AndAlso temp.HasValue Then
					resultValue = temp.Value
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.Dia, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DiaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Dia) IsNot Nothing Then
					Return True
				Else
		    		Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dia)
				If Not value Then
					SetColumnValue(Columns.Dia, Nothing)
				ElseIf value _
					 AndAlso Not temp IsNot Nothing _
					 AndAlso Not temp.HasValue Then
					SetColumnValue(Columns.Dia, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A null Ativo reads as False; setting AtivoHasValue to True on a null column stores
		''' False.
		''' </summary>
		<XmlAttribute("Ativo")> _
		Public Property Ativo() As Boolean
			Get
				Dim resultValue As Boolean = False
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
				If temp IsNot Nothing AndAlso temp.HasValue Then
					resultValue = temp.Value
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.Ativo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AtivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo) IsNot Nothing Then
					Return True
				Else
		    		Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
				If Not value Then
					SetColumnValue(Columns.Ativo, Nothing)
				ElseIf value _
					 AndAlso Not temp IsNot Nothing _
					 AndAlso Not temp.HasValue Then
					SetColumnValue(Columns.Ativo, False)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A null CreatedOn reads as 1 January 1900 rather than DateTime.MinValue, and
		''' CreatedOnHasValue set to True stores that same date.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim resultValue As DateTime
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If temp IsNot Nothing AndAlso temp.HasValue Then
					resultValue = temp.Value
				Else
					resultValue = New DateTime(1900, 1, 1)
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing Then
					Return True
				Else
		    		Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value _
					 AndAlso Not temp IsNot Nothing _
					 AndAlso Not temp.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Strings need no HasValue pair: a null column comes back as Nothing directly.
		''' </summary>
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
				Dim resultValue As DateTime
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If temp IsNot Nothing AndAlso temp.HasValue Then
					resultValue = temp.Value
				Else
					resultValue = New DateTime(1900, 1, 1)
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing Then
					Return True
				Else
		    		Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value _
					 AndAlso Not temp IsNot Nothing _
					 AndAlso Not temp.HasValue Then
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
		  
		''' <summary>
		''' Same 1 January 1900 fallback as CreatedOn and ModifiedOn applies when DiaDoAno is null.
		''' </summary>
		<XmlAttribute("DiaDoAno")> _
		Public Property DiaDoAno() As DateTime
			Get
				Dim resultValue As DateTime
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)
				If temp IsNot Nothing AndAlso temp.HasValue Then
					resultValue = temp.Value
				Else
					resultValue = New DateTime(1900, 1, 1)
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.DiaDoAno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DiaDoAnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno) IsNot Nothing Then
					Return True
				Else
		    		Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)
				If Not value Then
					SetColumnValue(Columns.DiaDoAno, Nothing)
				ElseIf value _
					 AndAlso Not temp IsNot Nothing _
					 AndAlso Not temp.HasValue Then
					SetColumnValue(Columns.DiaDoAno, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A null FK_Turma reads as 0, like the other integer columns.
		''' </summary>
		<XmlAttribute("Fk_Turma")> _
		Public Property Fk_Turma() As Integer
			Get
				Dim resultValue As Integer = 0
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
				If temp IsNot Nothing AndAlso temp.HasValue Then
					resultValue = temp.Value
				End If
				Return resultValue
			End Get
			Set
				SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_TurmaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) IsNot Nothing Then
					Return True
				Else
		    		Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
				If Not value Then
					SetColumnValue(Columns.Fk_Turma, Nothing)
				ElseIf value _
					 AndAlso Not temp IsNot Nothing _
					 AndAlso Not temp.HasValue Then
					SetColumnValue(Columns.Fk_Turma, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used as keys by every typed property; each string must
		''' match the ColumnName given in GetTableSchema, including its PK and FK capitalization.
		''' </summary>
		Public Structure Columns
			
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member, so this field
		 ''' exists only to make the declaration valid.
		 ''' </summary>
		 Dim x As Integer
		 ''' <summary>
		 ''' Shared fields are reached through the type name, as in Columns.Dia, so no instance of
		 ''' the structure is needed.
		 ''' </summary>
		 Shared Pk_DescritorMetaDia As String = "PK_DescritorMetaDia"
		 Shared Fk_DescritorMetaMes As String = "FK_DescritorMetaMes"
		 Shared Dia As String = "Dia"
		 Shared Ativo As String = "Ativo"
		 Shared CreatedOn As String = "CreatedOn"
		 Shared CreatedBy As String = "CreatedBy"
		 Shared ModifiedOn As String = "ModifiedOn"
		 Shared ModifiedBy As String = "ModifiedBy"
		 Shared DiaDoAno As String = "DiaDoAno"
		 Shared Fk_Turma As String = "FK_Turma"
		End Structure
		
		#End Region
		
		#Region "Update PK Collections"
		
		
		#End Region
		
		#Region "Deep Save"
		
		#End Region
		

		
		#Region "Create/Update/Delete/Insert Methods"
		''' <summary>
		''' Every argument is assigned, so a row saved here never leaves a nullable column null;
		''' callers wanting a null must use an instance and the HasValue setters.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_DescritorMetaMes As Integer,ByVal varDia As Integer,ByVal varAtivo As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDiaDoAno As DateTime,ByVal varFk_Turma As Integer)
			Dim newItem As New DescritorMetaDium()
			newItem.Fk_DescritorMetaMes = varFk_DescritorMetaMes
			newItem.Dia = varDia
			newItem.Ativo = varAtivo
			newItem.CreatedOn = varCreatedOn
			newItem.CreatedBy = varCreatedBy
			newItem.ModifiedOn = varModifiedOn
			newItem.ModifiedBy = varModifiedBy
			newItem.DiaDoAno = varDiaDoAno
			newItem.Fk_Turma = varFk_Turma
	
			' The user name comes from the web request when one exists, otherwise from the thread
			' principal, so the helper also works outside ASP.NET.
			If HttpContext.Current IsNot Nothing Then
			    newItem.Save(HttpContext.Current.User.Identity.Name)
			Else
				newItem.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Builds a fresh object instead of loading the row, so every column, including CreatedOn
		''' and CreatedBy, is overwritten with the given arguments.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_DescritorMetaDia As Integer,ByVal varFk_DescritorMetaMes As Integer,ByVal varDia As Integer,ByVal varAtivo As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDiaDoAno As DateTime,ByVal varFk_Turma As Integer)
			Dim updateItem As New DescritorMetaDium()
			updateItem.Pk_DescritorMetaDia = varPk_DescritorMetaDia
			updateItem.Fk_DescritorMetaMes = varFk_DescritorMetaMes
			updateItem.Dia = varDia
			updateItem.Ativo = varAtivo
			updateItem.CreatedOn = varCreatedOn
			updateItem.CreatedBy = varCreatedBy
			updateItem.ModifiedOn = varModifiedOn
			updateItem.ModifiedBy = varModifiedBy
			updateItem.DiaDoAno = varDiaDoAno
			updateItem.Fk_Turma = varFk_Turma
	
			' The constructor marked the object new; clearing IsNew makes Save update the row
			' identified by varPk_DescritorMetaDia instead of inserting a new one.
			updateItem.IsNew = False
			If HttpContext.Current IsNot Nothing Then
			    updateItem.Save(HttpContext.Current.User.Identity.Name)
			Else
				updateItem.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Schema Accessor"
		
		''' <summary>
		''' Positional lookups rely on the insertion order in GetTableSchema; adding or reordering
		''' columns there shifts every index below.
		''' </summary>
		Public Shared ReadOnly Property Pk_DescritorMetaDiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_DescritorMetaMesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property DiaDoAnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
			Get
				' Index 9 is the last column added, FK_Turma.
				Return Schema.Columns(9)
			End Get
		End Property
		
		#End Region
	End Class
End Namespace
