' Maps one table row to an object through SubSonic's ActiveRecord base. A shared, lazily built
' schema describes the nine columns, and each property reads or writes its value by column name
' through GetColumnValue and SetColumnValue. Constructors set up the schema first, then either
' mark a blank record as new or load an existing row by key or by a column value. Nullable numeric
' and date columns are exposed as plain values with a fallback (0, or 1 January 1900), plus a
' companion HasValue property that reports or toggles the database null. The shared Insert and
' Update helpers fill a fresh object and save it under the current web or thread user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the E_BolsasMerito table.
	''' </summary>
	<Serializable()> _
	Public Class BolsasMerito
		Inherits ActiveRecord(Of BolsasMerito)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a blank record for insertion. The schema is set up before defaults are applied,
		''' so the column definitions exist when values are written. MarkNew makes a later Save
		''' insert a row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults runs instead of the SetDefaults path
		''' used by the parameterless constructor. When it is False, no defaults are applied at all.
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
		''' Loads the existing row whose primary key equals keyID. MarkNew is not called here, so
		''' the record's state comes from the load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row where columnName equals columnValue. columnName should be one of the
		''' Columns names, for example Columns.AnoMisi.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Each constructor calls this before touching any column. GetTableSchema builds the schema
		''' only on the first call.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' If no instance has built the schema yet, it is built here on demand. This lets
		''' CreateQuery and the typed column properties work without constructing a record.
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
		''' Runs once per type because of the IsSchemaInitialized guard. The order in which columns
		''' are added fixes the indexes 0 to 8 used by the typed column properties. Registering the
		''' schema with the provider lets queries find the table by name.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("E_BolsasMerito", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPkBolsasMerito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkBolsasMerito.ColumnName = "PK_BolsasMerito"
				colvarPkBolsasMerito.DataType = DbType.Int32
				colvarPkBolsasMerito.MaxLength = 0
				' The key is an identity generated by the database on insert. For that reason
				' Insert never sets it, while Update must.
				colvarPkBolsasMerito.AutoIncrement = True
				colvarPkBolsasMerito.IsNullable = False
				colvarPkBolsasMerito.IsPrimaryKey = True
				colvarPkBolsasMerito.IsForeignKey = False
				colvarPkBolsasMerito.IsReadOnly = False
				schema.Columns.Add(colvarPkBolsasMerito)
				Dim colvarFkExportacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkExportacao.ColumnName = "FK_Exportacao"
				colvarFkExportacao.DataType = DbType.Int32
				colvarFkExportacao.MaxLength = 0
				colvarFkExportacao.AutoIncrement = False
				colvarFkExportacao.IsNullable = True
				colvarFkExportacao.IsPrimaryKey = False
				colvarFkExportacao.IsForeignKey = False
				colvarFkExportacao.IsReadOnly = False
				schema.Columns.Add(colvarFkExportacao)
				Dim colvarAnoMisi As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoMisi.ColumnName = "AnoMisi"
				colvarAnoMisi.DataType = DbType.Int32
				colvarAnoMisi.MaxLength = 0
				colvarAnoMisi.AutoIncrement = False
				colvarAnoMisi.IsNullable = True
				colvarAnoMisi.IsPrimaryKey = False
				colvarAnoMisi.IsForeignKey = False
				colvarAnoMisi.IsReadOnly = False
				schema.Columns.Add(colvarAnoMisi)
				Dim colvarEscalaoMisi As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalaoMisi.ColumnName = "EscalaoMisi"
				colvarEscalaoMisi.DataType = DbType.Int32
				colvarEscalaoMisi.MaxLength = 0
				colvarEscalaoMisi.AutoIncrement = False
				colvarEscalaoMisi.IsNullable = True
				colvarEscalaoMisi.IsPrimaryKey = False
				colvarEscalaoMisi.IsForeignKey = False
				colvarEscalaoMisi.IsReadOnly = False
				schema.Columns.Add(colvarEscalaoMisi)
				Dim colvarTotalAlunos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTotalAlunos.ColumnName = "TotalAlunos"
				colvarTotalAlunos.DataType = DbType.Int32
				colvarTotalAlunos.MaxLength = 0
				colvarTotalAlunos.AutoIncrement = False
				colvarTotalAlunos.IsNullable = True
				colvarTotalAlunos.IsPrimaryKey = False
				colvarTotalAlunos.IsForeignKey = False
				colvarTotalAlunos.IsReadOnly = False
				schema.Columns.Add(colvarTotalAlunos)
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
				' AnsiString means non-Unicode text, declared here with a limit of 50 characters.
				' ModifiedBy follows the same layout.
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
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("E_BolsasMerito",schema)
			End If
		End Sub
		
		''' <summary>
		''' Built from Schema rather than from an instance, so it can be called before any record
		''' exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The key column is not nullable, so it is read directly as Integer, without the null
		''' fallback used by the other numeric columns.
		''' </summary>
		<XmlAttribute("Pk_BolsasMerito")> _
		Public Property Pk_BolsasMerito() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_BolsasMerito)
			End Get
			Set
				SetColumnValue(Columns.Pk_BolsasMerito, value)
			End Set
		End Property
		
		''' <summary>
		''' The column is nullable but is exposed as Integer, so a database null reads as 0. To tell
		''' a null apart from a stored 0, check Fk_ExportacaoHasValue. The setter always stores a
		''' non-null value.
		''' </summary>
		<XmlAttribute("Fk_Exportacao")> _
		Public Property Fk_Exportacao() As Integer
			Get
				Dim varFk_Exportacao as Integer? = GetColumnValue(of Integer?)(Columns.Fk_Exportacao)
				if (varFk_Exportacao.HasValue) 
					Return varFk_Exportacao.Value
				Else
					Return 0
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Exportacao, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting this False writes null. Setting it True writes 0 only when the column is
		''' currently null, so an existing value survives: a stored 7 stays 7, while a null becomes
		''' 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ExportacaoHasValue() As Boolean
			Get
				return GetColumnValue(of Integer?)(Columns.Fk_Exportacao).HasValue
			End Get
			Set
				Dim varFk_Exportacao as Integer? = GetColumnValue(of Integer?)(Columns.Fk_Exportacao)
				if Not Value
					SetColumnValue(Columns.Fk_Exportacao, Nothing)
				ElseIf Value And Not varFk_Exportacao.HasValue
					SetColumnValue(Columns.Fk_Exportacao, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Uses the same null-to-0 mapping as Fk_Exportacao, with AnoMisiHasValue as its companion.
		''' </summary>
		<XmlAttribute("AnoMisi")> _
		Public Property AnoMisi() As Integer
			Get
				Dim varAnoMisi as Integer? = GetColumnValue(of Integer?)(Columns.AnoMisi)
				if (varAnoMisi.HasValue) 
					Return varAnoMisi.Value
				Else
					Return 0
				End If
			End Get
			Set
				SetColumnValue(Columns.AnoMisi, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears the column to null. True fills a null with 0 and leaves a present value
		''' unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoMisiHasValue() As Boolean
			Get
				return GetColumnValue(of Integer?)(Columns.AnoMisi).HasValue
			End Get
			Set
				Dim varAnoMisi as Integer? = GetColumnValue(of Integer?)(Columns.AnoMisi)
				if Not Value
					SetColumnValue(Columns.AnoMisi, Nothing)
				ElseIf Value And Not varAnoMisi.HasValue
					SetColumnValue(Columns.AnoMisi, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A null reads as 0. Check EscalaoMisiHasValue to tell a null from a stored 0.
		''' </summary>
		<XmlAttribute("EscalaoMisi")> _
		Public Property EscalaoMisi() As Integer
			Get
				Dim varEscalaoMisi as Integer? = GetColumnValue(of Integer?)(Columns.EscalaoMisi)
				if (varEscalaoMisi.HasValue) 
					Return varEscalaoMisi.Value
				Else
					Return 0
				End If
			End Get
			Set
				SetColumnValue(Columns.EscalaoMisi, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EscalaoMisiHasValue() As Boolean
			Get
				return GetColumnValue(of Integer?)(Columns.EscalaoMisi).HasValue
			End Get
			Set
				Dim varEscalaoMisi as Integer? = GetColumnValue(of Integer?)(Columns.EscalaoMisi)
				if Not Value
					SetColumnValue(Columns.EscalaoMisi, Nothing)
				ElseIf Value And Not varEscalaoMisi.HasValue
					SetColumnValue(Columns.EscalaoMisi, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A null reads as 0. Check TotalAlunosHasValue to tell a null from a stored 0.
		''' </summary>
		<XmlAttribute("TotalAlunos")> _
		Public Property TotalAlunos() As Integer
			Get
				Dim varTotalAlunos as Integer? = GetColumnValue(of Integer?)(Columns.TotalAlunos)
				if (varTotalAlunos.HasValue) 
					Return varTotalAlunos.Value
				Else
					Return 0
				End If
			End Get
			Set
				SetColumnValue(Columns.TotalAlunos, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalAlunosHasValue() As Boolean
			Get
				return GetColumnValue(of Integer?)(Columns.TotalAlunos).HasValue
			End Get
			Set
				Dim varTotalAlunos as Integer? = GetColumnValue(of Integer?)(Columns.TotalAlunos)
				if Not Value
					SetColumnValue(Columns.TotalAlunos, Nothing)
				ElseIf Value And Not varTotalAlunos.HasValue
					SetColumnValue(Columns.TotalAlunos, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A null date reads as 1 January 1900. A row that truly stores that date looks the same,
		''' so only CreatedOnHasValue can tell the two apart.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim varCreatedOn as DateTime? = GetColumnValue(of DateTime?)(Columns.CreatedOn)
				if (varCreatedOn.HasValue) 
					Return varCreatedOn.Value
				Else
					Return new DateTime(1900, 1, 1)
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a null column stores 1 January 1900. Setting False writes null.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				return GetColumnValue(of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set
				Dim varCreatedOn as DateTime? = GetColumnValue(of DateTime?)(Columns.CreatedOn)
				if Not Value
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf Value And Not varCreatedOn.HasValue
					SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' String columns have no HasValue companion, because a null simply comes back as Nothing.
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
		
		''' <summary>
		''' Uses the same 1 January 1900 fallback for null as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varModifiedOn as DateTime? = GetColumnValue(of DateTime?)(Columns.ModifiedOn)
				if (varModifiedOn.HasValue) 
					Return varModifiedOn.Value
				Else
					Return new DateTime(1900, 1, 1)
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Behaves like CreatedOnHasValue, but for the ModifiedOn column.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				return GetColumnValue(of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set
				Dim varModifiedOn as DateTime? = GetColumnValue(of DateTime?)(Columns.ModifiedOn)
				if Not Value
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf Value And Not varModifiedOn.HasValue
					SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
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
		
		#Region "Methods"
		
		''' <summary>
		''' Creates and saves a new row from the given values. The primary key is omitted because it
		''' is an identity column. Every parameter is a plain value rather than a nullable one, so
		''' this helper stores non-null values for the nullable columns; the string columns are the
		''' exception and can still receive Nothing.
		''' </summary>
		Public Overloads Shared Sub Insert(ByVal varFk_Exportacao As Integer,ByVal varAnoMisi As Integer,ByVal varEscalaoMisi As Integer,ByVal varTotalAlunos As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
			Dim item As New BolsasMerito()
			item.Fk_Exportacao = varFk_Exportacao
			item.AnoMisi = varAnoMisi
			item.EscalaoMisi = varEscalaoMisi
			item.TotalAlunos = varTotalAlunos
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			
			' The user name passed to Save comes from the current web request when one exists.
			' Otherwise it comes from the thread's principal, so the helper works both inside and
			' outside a web request.
			If System.Web.HttpContext.Current IsNot Nothing
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		
		''' <summary>
		''' Overwrites every column of the row whose key is varPk_BolsasMerito with the passed
		''' values, without first loading the row.
		''' </summary>
		Public Overloads Shared Sub Update(ByVal varPk_BolsasMerito As Integer,ByVal varFk_Exportacao As Integer,ByVal varAnoMisi As Integer,ByVal varEscalaoMisi As Integer,ByVal varTotalAlunos As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
			Dim item As New BolsasMerito()
			item.Pk_BolsasMerito = varPk_BolsasMerito
			item.Fk_Exportacao = varFk_Exportacao
			item.AnoMisi = varAnoMisi
			item.EscalaoMisi = varEscalaoMisi
			item.TotalAlunos = varTotalAlunos
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			
			' The constructor marked the object as new, so without this line Save would insert a
			' row. Setting IsNew to False makes Save update the existing row instead.
			item.IsNew = False
			
			If System.Web.HttpContext.Current IsNot Nothing
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Indexes 0 to 8 match the order in which GetTableSchema adds the columns. Reordering the
		''' columns there changes what each of these properties returns.
		''' </summary>
		Public Shared ReadOnly Property Pk_BolsasMeritoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ExportacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoMisiColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoMisiColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalAlunosColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' These name constants serve as keys for GetColumnValue, SetColumnValue and LoadByParam.
		''' Each must match the ColumnName string set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			
			Dim x As Integer
		 Public Shared Pk_BolsasMerito As String = "PK_BolsasMerito"
		 Public Shared Fk_Exportacao As String = "FK_Exportacao"
		 Public Shared AnoMisi As String = "AnoMisi"
		 Public Shared EscalaoMisi As String = "EscalaoMisi"
		 Public Shared TotalAlunos As String = "TotalAlunos"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		    
		End Structure
		#End Region
		
	End Class
End Namespace
