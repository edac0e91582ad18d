' Maps one row of the M_MatriculaSecundarioExtra table, reached through the
' "SubSonicProviderEnsinoBasico" provider, to a SubSonic ActiveRecord object. Each constructor
' first ensures the shared table schema exists, then applies defaults or loads a row. Properties
' read and write column values by the names kept in the Columns structure. Nullable columns are
' exposed as plain values with fallback defaults, and each has a companion HasValue flag. The
' shared Insert and Update methods fill a fresh instance and save it under the current user's
' identity name.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the M_MatriculaSecundarioExtra table.
	''' </summary>
	<Serializable()> _
	Public Class MatriculaSecundarioExtra
		Inherits ActiveRecord(Of MatriculaSecundarioExtra)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an empty record: the schema is prepared, the in-code defaults from SetDefaults
		''' are applied, and MarkNew makes the next Save an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With True, the database defaults are applied through ForceDefaults. With False, no
		''' defaults are applied at all, because InitSetDefaults is not called on this path. Either
		''' way the record is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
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
		''' Loads an existing row by primary key value. MarkNew is not called here, unlike the two
		''' constructors above.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any column. columnName must be a schema column name such as Columns.Numeracao,
		''' and is not the property name when the two differ in case.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Every constructor calls this first, so the schema exists before any column value is read
		''' or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Builds the schema on first access, so the shared members (CreateQuery and the typed
		''' column properties) work before any instance has been created.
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
		''' Columns are added in a fixed order, and the typed column properties below read them by
		''' index 0 to 7. Reordering or inserting a column here shifts those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("M_MatriculaSecundarioExtra", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'generate the columns
				Dim colvarPenPk_MatriculaSecundarioExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPenPk_MatriculaSecundarioExtra.ColumnName = "PK_MatriculaSecundarioExtra"
				colvarPenPk_MatriculaSecundarioExtra.DataType = DbType.Int32
				colvarPenPk_MatriculaSecundarioExtra.MaxLength = 0
				' The database assigns the key on insert, so new records need no key value.
				colvarPenPk_MatriculaSecundarioExtra.AutoIncrement = True
				colvarPenPk_MatriculaSecundarioExtra.IsNullable = False
				colvarPenPk_MatriculaSecundarioExtra.IsPrimaryKey = True
				colvarPenPk_MatriculaSecundarioExtra.IsForeignKey = False
				colvarPenPk_MatriculaSecundarioExtra.IsReadOnly = False
				schema.Columns.Add(colvarPenPk_MatriculaSecundarioExtra)
				
				Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Matricula.ColumnName = "FK_Matricula"
				colvarFk_Matricula.DataType = DbType.Int32
				colvarFk_Matricula.MaxLength = 0
				colvarFk_Matricula.AutoIncrement = False
				colvarFk_Matricula.IsNullable = True
				colvarFk_Matricula.IsPrimaryKey = False
				colvarFk_Matricula.IsForeignKey = False
				colvarFk_Matricula.IsReadOnly = False
				schema.Columns.Add(colvarFk_Matricula)
				
				Dim colvarNumeracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNumeracao.ColumnName = "Numeracao"
				colvarNumeracao.DataType = DbType.Int32
				colvarNumeracao.MaxLength = 0
				colvarNumeracao.AutoIncrement = False
				colvarNumeracao.IsNullable = True
				colvarNumeracao.IsPrimaryKey = False
				colvarNumeracao.IsForeignKey = False
				colvarNumeracao.IsReadOnly = False
				schema.Columns.Add(colvarNumeracao)
				
				Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The stored name is "Fk_Turma", cased differently from "FK_Matricula". The
				' strings in Columns must match these exactly.
				colvarFk_Turma.ColumnName = "Fk_Turma"
				colvarFk_Turma.DataType = DbType.Int32
				colvarFk_Turma.MaxLength = 0
				colvarFk_Turma.AutoIncrement = False
				colvarFk_Turma.IsNullable = True
				colvarFk_Turma.IsPrimaryKey = False
				colvarFk_Turma.IsForeignKey = False
				colvarFk_Turma.IsReadOnly = False
				schema.Columns.Add(colvarFk_Turma)
				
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
				' CreatedBy and ModifiedBy are ANSI strings limited to 50 characters.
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
				
				' BaseSchema is set before registration, so later Schema reads return this
				' instance instead of rebuilding it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaSecundarioExtra",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a Query bound to this table. Reading Schema triggers the lazy build when needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		
		#Region "Props"
		<XmlAttribute("Pk_MatriculaSecundarioExtra")> _
		Public Property Pk_MatriculaSecundarioExtra() As Integer
			Get
				' The key column is not nullable, so it is read directly as Integer with no NULL
				' fallback.
				Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaSecundarioExtra)
			End Get
			Set
				SetColumnValue(Columns.Pk_MatriculaSecundarioExtra, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Matricula")> _
		Public Property Fk_Matricula() As Integer
			Get
				' NULL reads as 0, so a stored 0 and a NULL look the same here.
				' Fk_MatriculaHasValue tells them apart.
				Dim varFk_Matricula As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
				If (varFk_Matricula Is Nothing) Then
					Return 0
				Else
					Return varFk_Matricula
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Matricula, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_MatriculaHasValue() As Boolean
			Get
				If (GetColumnValue(Of Integer?)(Columns.Fk_Matricula)) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to NULL. True writes 0 only when the column is currently
				' NULL. For example, a stored 7 set to True stays 7, while after False the getter
				' returns 0 and HasValue returns False.
				Dim varFk_Matricula As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
				If (False = value) Then
					SetColumnValue(Columns.Fk_Matricula, Nothing)
				ElseIf (True = value And (varFk_Matricula Is Nothing)) Then
					SetColumnValue(Columns.Fk_Matricula, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Numeracao")> _
		Public Property Numeracao() As Integer
			Get
				' Same NULL-to-0 fallback as Fk_Matricula. Check NumeracaoHasValue to know whether
				' 0 was actually stored.
				Dim varNumeracao As Integer? = GetColumnValue(Of Integer?)(Columns.Numeracao)
				If (varNumeracao Is Nothing) Then
					Return 0
				Else
					Return varNumeracao
				End If
			End Get
			Set
				SetColumnValue(Columns.Numeracao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeracaoHasValue() As Boolean
			Get
				If (GetColumnValue(Of Integer?)(Columns.Numeracao)) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same rule as Fk_MatriculaHasValue: False clears to NULL, and True fills in 0
				' only when the column is NULL.
				Dim varNumeracao As Integer? = GetColumnValue(Of Integer?)(Columns.Numeracao)
				If (False = value) Then
					SetColumnValue(Columns.Numeracao, Nothing)
				ElseIf (True = value And (varNumeracao Is Nothing)) Then
					SetColumnValue(Columns.Numeracao, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Turma")> _
		Public Property Fk_Turma() As Integer
			Get
				' A NULL turma reads as 0. Fk_TurmaHasValue separates that case from a real 0.
				Dim varFk_Turma As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
				If (varFk_Turma Is Nothing) Then
					Return 0
				Else
					Return varFk_Turma
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_TurmaHasValue() As Boolean
			Get
				If (GetColumnValue(Of Integer?)(Columns.Fk_Turma)) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears to NULL, and True sets 0 only when the column is NULL, keeping any
				' existing value.
				Dim varFk_Turma As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
				If (False = value) Then
					SetColumnValue(Columns.Fk_Turma, Nothing)
				ElseIf (True = value And (varFk_Turma Is Nothing)) Then
					SetColumnValue(Columns.Fk_Turma, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' NULL reads as 1900-01-01, so a stored 1900-01-01 is indistinguishable here. Use
				' CreatedOnHasValue.
				Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If (varCreatedOn Is Nothing) Then
					Return New DateTime(1900, 1, 1)
				Else
					Return varCreatedOn
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If (GetColumnValue(Of DateTime?)(Columns.CreatedOn)) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If (False = value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf (True = value And (varCreatedOn Is Nothing)) Then
					' Setting True on a NULL date writes the same 1900-01-01 value the getter uses
					' as its fallback.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' The string columns have no HasValue companion. The value passes through
				' GetColumnValue unchanged.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If (varModifiedOn Is Nothing) Then
					' A NULL modification date reads as 1900-01-01, the same fallback CreatedOn
					' uses.
					Return New DateTime(1900, 1, 1)
				Else
					Return varModifiedOn
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If (GetColumnValue(Of DateTime?)(Columns.ModifiedOn)) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If (False = value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf (True = value And (varModifiedOn Is Nothing)) Then
					' True on a NULL ModifiedOn stores 1900-01-01, and an existing date is kept.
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
		
		#End Region
		
		#Region "Shared Create Methods"
		''' <summary>
		''' Every column except the key is assigned from the parameters. Through this method the
		''' nullable columns are therefore written with the values passed, such as 0 or 1900-01-01,
		''' and are never left NULL. The constructor marks the item new, so Save inserts.
		''' </summary>
		Public Shared Sub Insert(varFk_Matricula As Integer,varNumeracao As Integer,varFk_Turma As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As MatriculaSecundarioExtra = New MatriculaSecundarioExtra()
			
			item.Fk_Matricula = varFk_Matricula
			
			item.Numeracao = varNumeracao
			
			item.Fk_Turma = varFk_Turma
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' Inside a web request the HTTP context user's name is passed to Save. Otherwise the
			' current thread principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		
		''' <summary>
		''' Builds a fresh object instead of loading the row. The key and every other column are set
		''' from the parameters, so all columns of that row are overwritten, including CreatedOn and
		''' CreatedBy.
		''' </summary>
		Public Shared Sub Update(varPk_MatriculaSecundarioExtra As Integer,varFk_Matricula As Integer,varNumeracao As Integer,varFk_Turma As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As MatriculaSecundarioExtra = New MatriculaSecundarioExtra()
			
				item.Pk_MatriculaSecundarioExtra = varPk_MatriculaSecundarioExtra
			
				item.Fk_Matricula = varFk_Matricula
			
				item.Numeracao = varNumeracao
			
				item.Fk_Turma = varFk_Turma
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' The constructor marked the item new. Clearing the flag makes Save update the row
			' with this key instead of inserting a new one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		
		''' <summary>
		''' The index matches the order in which GetTableSchema adds the columns.
		''' </summary>
		Public Shared ReadOnly Property Pk_MatriculaSecundarioExtraColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property NumeracaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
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
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used with GetColumnValue and SetColumnValue. They must
		''' match the ColumnName values set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			
			Dim x As Integer
			
			
			Public Shared Pk_MatriculaSecundarioExtra As String = "PK_MatriculaSecundarioExtra"
			 Public Shared Fk_Matricula As String = "FK_Matricula"
			 Public Shared Numeracao As String = "Numeracao"
			 Public Shared Fk_Turma As String = "Fk_Turma"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
		
		#End Region
		
		
	End Class
	
End Namespace
