' Maps rows of the CA_MonitorizacaoMetas table to objects through the SubSonic ActiveRecord base.
' Every constructor first builds or reuses the shared table schema, and only then sets defaults or
' loads a row. The schema is built only while the base reports it uninitialized, and it is
' registered with the SubSonicProviderEnsinoBasico provider. Typed properties read and write
' column values by the names in the Columns structure. Nullable columns surface as plain Integer
' or Date values, and a companion HasValue property tells NULL apart from 0 or 1 January 1900. The
' shared Insert and Update helpers fill a fresh instance from their arguments and save it under
' the current web or thread user name.
Imports System
Imports System.ComponentModel
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_MonitorizacaoMetas table.
	''' </summary>
	<Serializable()> _
	Public Class MonitorizacaoMeta
		Inherits ActiveRecord(Of MonitorizacaoMeta)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The schema is prepared first so the column-based calls that follow have a table to work
		''' with, and MarkNew flags the instance as a row still to be inserted.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		
		''' <summary>
		''' With useDatabaseDefaults False no defaults are applied at all, unlike the parameterless
		''' constructor, and with True the database defaults are forced onto the columns.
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
		''' Defaults are applied first, and then LoadByKey fills the instance from the row whose
		''' primary key equals keyID.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Works like the key constructor but selects the row by any column, for example New
		''' MonitorizacaoMeta(Columns.Fk_Aluno, 42) loads by FK_Aluno.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Every constructor and the Schema property call this shared entry point to schema setup.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		''' <summary>
		''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
		''' typed column properties work before any instance exists.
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
		''' The whole build runs only while the base reports the schema uninitialized, so the
		''' repeated calls from each constructor do no further work.
		''' </summary>
		Private Shared Sub GetTableSchema()		
			If Not IsSchemaInitialized Then			
				'Schema declaration
				Dim schema As New TableSchema.Table("CA_MonitorizacaoMetas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPk_MonitorizacaoMetas As New TableSchema.TableColumn(schema)
				colvarPk_MonitorizacaoMetas.ColumnName = "PK_MonitorizacaoMetas"
				colvarPk_MonitorizacaoMetas.DataType = DbType.Int32
				colvarPk_MonitorizacaoMetas.MaxLength = 0
				' This is an identity key generated by the database, which is why Insert never
				' sets it.
				colvarPk_MonitorizacaoMetas.AutoIncrement = True
				colvarPk_MonitorizacaoMetas.IsNullable = False
				colvarPk_MonitorizacaoMetas.IsPrimaryKey = True
				colvarPk_MonitorizacaoMetas.IsForeignKey = False
				colvarPk_MonitorizacaoMetas.IsReadOnly = False
				
				schema.Columns.Add(colvarPk_MonitorizacaoMetas)
				
				Dim colvarFk_DescritorMetas As New TableSchema.TableColumn(schema)
				colvarFk_DescritorMetas.ColumnName = "FK_DescritorMetas"
				colvarFk_DescritorMetas.DataType = DbType.Int32
				colvarFk_DescritorMetas.MaxLength = 0
				colvarFk_DescritorMetas.AutoIncrement = False
				colvarFk_DescritorMetas.IsNullable = True
				colvarFk_DescritorMetas.IsPrimaryKey = False
				' The FK_ columns are declared without foreign-key metadata, so the schema records
				' no relations to other tables.
				colvarFk_DescritorMetas.IsForeignKey = False
				colvarFk_DescritorMetas.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_DescritorMetas)
				
				Dim colvarFk_AvaliacaoMetas As New TableSchema.TableColumn(schema)
				colvarFk_AvaliacaoMetas.ColumnName = "FK_AvaliacaoMetas"
				colvarFk_AvaliacaoMetas.DataType = DbType.Int32
				colvarFk_AvaliacaoMetas.MaxLength = 0
				colvarFk_AvaliacaoMetas.AutoIncrement = False
				colvarFk_AvaliacaoMetas.IsNullable = True
				colvarFk_AvaliacaoMetas.IsPrimaryKey = False
				colvarFk_AvaliacaoMetas.IsForeignKey = False
				colvarFk_AvaliacaoMetas.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_AvaliacaoMetas)
				
				Dim colvarObservacoes As New TableSchema.TableColumn(schema)
				colvarObservacoes.ColumnName = "Observacoes"
				colvarObservacoes.DataType = DbType.AnsiString
				' Observacoes holds up to 8000 single-byte characters, while CreatedBy and
				' ModifiedBy below are limited to 50.
				colvarObservacoes.MaxLength = 8000
				colvarObservacoes.AutoIncrement = False
				colvarObservacoes.IsNullable = True
				colvarObservacoes.IsPrimaryKey = False
				colvarObservacoes.IsForeignKey = False
				colvarObservacoes.IsReadOnly = False
				
				schema.Columns.Add(colvarObservacoes)
				
				Dim colvarDia As New TableSchema.TableColumn(schema)
				colvarDia.ColumnName = "Dia"
				colvarDia.DataType = DbType.DateTime
				colvarDia.MaxLength = 0
				colvarDia.AutoIncrement = False
				colvarDia.IsNullable = True
				colvarDia.IsPrimaryKey = False
				colvarDia.IsForeignKey = False
				colvarDia.IsReadOnly = False
				
				schema.Columns.Add(colvarDia)
				
				Dim colvarFk_Aluno As New TableSchema.TableColumn(schema)
				colvarFk_Aluno.ColumnName = "FK_Aluno"
				colvarFk_Aluno.DataType = DbType.Int32
				colvarFk_Aluno.MaxLength = 0
				colvarFk_Aluno.AutoIncrement = False
				colvarFk_Aluno.IsNullable = True
				colvarFk_Aluno.IsPrimaryKey = False
				colvarFk_Aluno.IsForeignKey = False
				colvarFk_Aluno.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Aluno)
				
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
				colvarCreatedBy.MaxLength = 50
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
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is assigned before registration, so from here on Schema returns this
				' instance instead of rebuilding it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_MonitorizacaoMetas",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a query bound to this table, building the schema first if no instance has done
		''' so yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Properties"
		
		<XmlAttribute("Pk_MonitorizacaoMetas")> _
		Public Property Pk_MonitorizacaoMetas() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_MonitorizacaoMetas)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_MonitorizacaoMetas, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_DescritorMetas")> _
		Public Property Fk_DescritorMetas() As Integer
			Get
				' A NULL column comes back as Nothing, which for Integer is 0, so a stored 0 and
				' NULL look the same here; read Fk_DescritorMetasHasValue to tell them apart.
				Dim result = GetColumnValue(Of Integer?)(Columns.Fk_DescritorMetas)
				Return If(result.HasValue, result.Value, Nothing)
			End Get
			Set(value As Integer)
				' This setter cannot write NULL; setting Fk_DescritorMetasHasValue to False does
				' that.
				SetColumnValue(Columns.Fk_DescritorMetas, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False writes NULL. Setting True writes 0 only when the column is NULL and
		''' otherwise keeps the current value. For example, a NULL column set to True becomes 0 and
		''' then reports True.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DescritorMetasHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_DescritorMetas).HasValue
			End Get
			set(value As Boolean)
				Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_DescritorMetas)
				If Not value Then
					SetColumnValue(Columns.Fk_DescritorMetas, Nothing)
				ElseIf value AndAlso Not hasValue.HasValue Then
					SetColumnValue(Columns.Fk_DescritorMetas, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_AvaliacaoMetas")> _
		Public Property Fk_AvaliacaoMetas() As Integer
			Get
				' NULL is read as 0 here, following the same rule as Fk_DescritorMetas.
				Dim result = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoMetas)
				Return If(result.HasValue, result.Value, Nothing)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_AvaliacaoMetas, value)
			End Set
		End Property
		
		''' <summary>
		''' Follows the same set and clear rules as Fk_DescritorMetasHasValue, applied to
		''' FK_AvaliacaoMetas.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AvaliacaoMetasHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoMetas).HasValue
			End Get
			set(value As Boolean)
				Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoMetas)
				If Not value Then
					SetColumnValue(Columns.Fk_AvaliacaoMetas, Nothing)
				ElseIf value AndAlso Not hasValue.HasValue Then
					SetColumnValue(Columns.Fk_AvaliacaoMetas, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Observacoes")> _
		Public Property Observacoes() As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacoes)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Observacoes, value)
			End Set
		End Property
		
		<XmlAttribute("Dia")> _
		Public Property Dia() As Date
			Get
				Dim result = GetColumnValue(Of Date?)(Columns.Dia)
				' NULL reads back as 1 January 1900, so without DiaHasValue that date cannot be
				' told apart from a missing Dia.
				Return If(result.HasValue, result.Value, New Date(1900, 1, 1))
			End Get
			Set(value As Date)
				SetColumnValue(Columns.Dia, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DiaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.Dia).HasValue
			End Get
			set(value As Boolean)
				Dim hasValue = GetColumnValue(Of Date?)(Columns.Dia)
				If Not value Then
					SetColumnValue(Columns.Dia, Nothing)
				ElseIf value AndAlso Not hasValue.HasValue Then
					' Switching HasValue on for a NULL Dia stores the 1900-01-01 placeholder,
					' which then reads back as a real date.
					SetColumnValue(Columns.Dia, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
				' A NULL FK_Aluno also reads as 0.
				Return If(result.HasValue, result.Value, Nothing)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Aluno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_AlunoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno).HasValue
			End Get
			set(value As Boolean)
				Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
				If Not value Then
					SetColumnValue(Columns.Fk_Aluno, Nothing)
				ElseIf value AndAlso Not hasValue.HasValue Then
					SetColumnValue(Columns.Fk_Aluno, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				Dim result = GetColumnValue(Of Date?)(Columns.CreatedOn)
				' CreatedOn and ModifiedOn follow the same 1900-01-01 placeholder rule as Dia.
				Return If(result.HasValue, result.Value, New Date(1900, 1, 1))
			End Get
			Set(value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
			End Get
			set(value As Boolean)
				Dim hasValue = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value AndAlso Not hasValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				Dim result = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				Return If(result.HasValue, result.Value, New Date(1900, 1, 1))
			End Get
			Set(value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
			End Get
			set(value As Boolean)
				Dim hasValue = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value AndAlso Not hasValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		''' <summary>
		''' Every parameter is non-nullable, so this method can never store NULL: a 0 key or a
		''' 1900-01-01 date is written as that value. The identity column supplies the key.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_DescritorMetas As Integer,ByVal varFk_AvaliacaoMetas As Integer,ByVal varObservacoes As String,ByVal varDia As Date,ByVal varFk_Aluno As Integer,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String)
			Dim item As New MonitorizacaoMeta()
			
			item.Fk_DescritorMetas = varFk_DescritorMetas
			
			item.Fk_AvaliacaoMetas = varFk_AvaliacaoMetas
			
			item.Observacoes = varObservacoes
			
			item.Dia = varDia
			
			item.Fk_Aluno = varFk_Aluno
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' The audit user name comes from the web request when one exists, and otherwise from
			' the principal of the current thread.
			If (HttpContext.Current IsNot Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		Public Shared Sub Update(ByVal varPk_MonitorizacaoMetas As Integer,ByVal varFk_DescritorMetas As Integer,ByVal varFk_AvaliacaoMetas As Integer,ByVal varObservacoes As String,ByVal varDia As Date,ByVal varFk_Aluno As Integer,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String)
			' This builds a fresh instance instead of loading the row, so every column is
			' overwritten with the arguments, including CreatedOn and CreatedBy.
			Dim item As New MonitorizacaoMeta()
			
				item.Pk_MonitorizacaoMetas = varPk_MonitorizacaoMetas
			
				item.Fk_DescritorMetas = varFk_DescritorMetas
			
				item.Fk_AvaliacaoMetas = varFk_AvaliacaoMetas
			
				item.Observacoes = varObservacoes
			
				item.Dia = varDia
			
				item.Fk_Aluno = varFk_Aluno
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' Clearing IsNew makes Save issue an update keyed by Pk_MonitorizacaoMetas rather than
			' an insert.
			item.IsNew = False
			If (HttpContext.Current IsNot Nothing) Then
		        item.Save(HttpContext.Current.User.Identity.Name)
            Else
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub
		
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Index 0 matches the first column added in GetTableSchema, and each accessor below relies
		''' on that same order.
		''' </summary>
		Public Shared ReadOnly Property Pk_MonitorizacaoMetasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property Fk_DescritorMetasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property Fk_AvaliacaoMetasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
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
		
		
		
		''' <summary>
		''' Index 9 is the last column added, which is ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that the properties and typed accessors use, spelled as
		''' in the table, for example with PK_ and FK_ in upper case.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			
			Public Shared Pk_MonitorizacaoMetas As String = "PK_MonitorizacaoMetas"
			Public Shared Fk_DescritorMetas As String = "FK_DescritorMetas"
			Public Shared Fk_AvaliacaoMetas As String = "FK_AvaliacaoMetas"
			Public Shared Observacoes As String = "Observacoes"
			Public Shared Dia As String = "Dia"
			Public Shared Fk_Aluno As String = "FK_Aluno"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		
		#End Region
		
		
	End Class
End Namespace
