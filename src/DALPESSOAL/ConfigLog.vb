Option Strict Off
Imports System
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' ActiveRecord class which wraps the ConfigLog table.
	''' </summary>
	<Serializable()> _
	Public Class ConfigLog
		Inherits ActiveRecord(Of ConfigLog)

		''' <summary>
		''' Builds a new, unsaved record with the class defaults. SetSQLProps runs first because
		''' setting defaults needs the column list.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			' Marking the record new last means a later Save on this object inserts a row, which
			' is what the shared Insert method relies on when it builds its item from this
			' constructor.
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, SetDefaults is skipped here; with True,
		''' ForceDefaults fills the columns instead. MarkNew keeps the record an insert.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			' With False, neither SetDefaults nor ForceDefaults runs, so the columns keep whatever
			' the base class holds after SetSQLProps until the caller assigns them.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Private wrapper shared by the three constructors that apply class defaults: the
		''' parameterless one, the keyID one and the column/value one.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Defaults are set first and then replaced by the row loaded for keyID.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			' Unlike the two constructors above, this one does not call MarkNew, so whether the
			' object counts as new or loaded is left to LoadByKey.
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by equality on a single column instead of by primary key.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			' Pass a field of the Columns structure as columnName so the name stays in step with
			' the ColumnName values set in GetTableSchema.
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Each constructor calls this first; the IsSchemaInitialized check inside GetTableSchema
		''' is what keeps repeated calls from rebuilding the table description.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Builds the schema on first use, so the shared column properties and CreateQuery work
		''' before any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema is Nothing only before the first build; after that, every call
				' returns the same table object, which CreateQuery and the index-based column
				' properties share.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		''' <summary>
		''' Builds the table description only while the base class reports it as not yet
		''' initialized, then registers it with the provider. The order of the Columns.Add calls
		''' fixes the indexes that the shared Column properties read, so PK_ConfigLog must stay
		''' first and DeletedBy tenth.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				' This provider name must match the one used in the AddSchema call below.
				Dim tbl As TableSchema.Table = New TableSchema.Table("ConfigLog", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				tbl.Columns = New TableSchema.TableColumnCollection()
				tbl.SchemaName = "dbo"

				Dim colvarPk_ConfigLog As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarPk_ConfigLog.ColumnName = "PK_ConfigLog"
				colvarPk_ConfigLog.DataType = DbType.Int32
				' MaxLength is 0 for the non-string columns (this Int32 key and the three DateTime
				' columns); only the AnsiString columns carry a length.
				colvarPk_ConfigLog.MaxLength = 0
				' The database assigns this key, so Insert never sets it.
				colvarPk_ConfigLog.AutoIncrement = True
				' The key is the only column marked non-nullable; the other nine all accept null.
				colvarPk_ConfigLog.IsNullable = False
				colvarPk_ConfigLog.IsPrimaryKey = True
				colvarPk_ConfigLog.IsForeignKey = False
				colvarPk_ConfigLog.IsReadOnly = False
				tbl.Columns.Add(colvarPk_ConfigLog)

				Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarTipo.ColumnName = "Tipo"
				' AnsiString is the non-Unicode text type; at 100 characters, Tipo has the
				' shortest limit of the string columns.
				colvarTipo.DataType = DbType.AnsiString
				colvarTipo.MaxLength = 100
				colvarTipo.AutoIncrement = False
				colvarTipo.IsNullable = True
				colvarTipo.IsPrimaryKey = False
				colvarTipo.IsForeignKey = False
				colvarTipo.IsReadOnly = False
				tbl.Columns.Add(colvarTipo)

				Dim colvarValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorInicial.ColumnName = "ValorInicial"
				colvarValorInicial.DataType = DbType.AnsiString
				' ValorInicial and ValorFinal both allow 200 characters, and nothing in this class
				' shortens a longer value before it is assigned.
				colvarValorInicial.MaxLength = 200
				colvarValorInicial.AutoIncrement = False
				colvarValorInicial.IsNullable = True
				colvarValorInicial.IsPrimaryKey = False
				colvarValorInicial.IsForeignKey = False
				colvarValorInicial.IsReadOnly = False
				tbl.Columns.Add(colvarValorInicial)

				Dim colvarValorFinal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorFinal.ColumnName = "ValorFinal"
				colvarValorFinal.DataType = DbType.AnsiString
				colvarValorFinal.MaxLength = 200
				colvarValorFinal.AutoIncrement = False
				colvarValorFinal.IsNullable = True
				colvarValorFinal.IsPrimaryKey = False
				colvarValorFinal.IsForeignKey = False
				colvarValorFinal.IsReadOnly = False
				tbl.Columns.Add(colvarValorFinal)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' The three DateTime columns are all nullable, which is why their properties below
				' read the value as Nullable(Of DateTime).
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				tbl.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' The three user-name columns (CreatedBy, ModifiedBy and DeletedBy) each allow 250
				' characters.
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				tbl.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				tbl.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tbl.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				tbl.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				tbl.Columns.Add(colvarDeletedBy)

				' Assigning BaseSchema is what stops the Schema property from calling SetSQLProps
				' again, because it builds only while BaseSchema is Nothing.
				BaseSchema = tbl
				' The table is registered under the name ConfigLog with the same provider that was
				' passed to the Table constructor above.
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ConfigLog", tbl)
			End If
		End Sub

		''' <summary>
		''' Each call returns a new Query object, and all of them are built on the one shared table
		''' description.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		''' <summary>
		''' The XML attribute is spelled Pk_ConfigLog, while the database column is PK_ConfigLog;
		''' the accessors use Columns.Pk_ConfigLog, which holds the database spelling.
		''' </summary>
		<XmlAttribute("Pk_ConfigLog")> _
		Public Property Pk_ConfigLog() As Integer
			Get
				' On a new record this holds no database-assigned key yet, because the column is
				' auto-increment and the database sets it on insert.
				Return GetColumnValue(Of Integer)(ConfigLog.Columns.Pk_ConfigLog)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(ConfigLog.Columns.Pk_ConfigLog, value)
			End Set
		End Property

		<XmlAttribute("Tipo")> _
		Public Property Tipo() As String
			Get
				Return GetColumnValue(Of String)(ConfigLog.Columns.Tipo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(ConfigLog.Columns.Tipo, value)
			End Set
		End Property

		<XmlAttribute("ValorInicial")> _
		Public Property ValorInicial() As String
			Get
				Return GetColumnValue(Of String)(ConfigLog.Columns.ValorInicial)
			End Get
			Set(ByVal value As String)
				SetColumnValue(ConfigLog.Columns.ValorInicial, value)
			End Set
		End Property

		<XmlAttribute("ValorFinal")> _
		Public Property ValorFinal() As String
			Get
				Return GetColumnValue(Of String)(ConfigLog.Columns.ValorFinal)
			End Get
			Set(ByVal value As String)
				SetColumnValue(ConfigLog.Columns.ValorFinal, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				' Reading the column as Nullable lets a database null be detected. The getter then
				' maps null to 1 January 1900, so a stored 1900-01-01 and a null look the same
				' unless CreatedOnHasValue is checked.
				Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.CreatedOn)
				If Not colValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = colValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				' Because value is a DateTime, this setter always stores a non-null date; to store
				' null, set CreatedOnHasValue to False.
				SetColumnValue(ConfigLog.Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				' Reads the raw column rather than the CreatedOn property, which never reports
				' null because of its 1900 substitute.
				If GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' The setter has three cases. False sets the column to null whatever it held, True
				' on a null column stores 1 January 1900, and True on a column that already holds
				' a date changes nothing. For example, with CreatedOn null, setting True makes the
				' getter return 1900-01-01 and this property return True.
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.CreatedOn)
				If Not value Then
					SetColumnValue(ConfigLog.Columns.CreatedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(ConfigLog.Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(ConfigLog.Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(ConfigLog.Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				' Same null-to-1900 mapping as CreatedOn: a null ModifiedOn reads as 1 January
				' 1900.
				Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.ModifiedOn)
				If Not colValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = colValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(ConfigLog.Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same three cases as CreatedOnHasValue: False sets ModifiedOn to null, True fills
				' a null with 1900-01-01, and True leaves an existing date unchanged.
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(ConfigLog.Columns.ModifiedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(ConfigLog.Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(ConfigLog.Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(ConfigLog.Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim result As DateTime
				' DeletedOn follows the same rule: a null column reads as 1 January 1900, and
				' DeletedOnHasValue tells the two apart.
				Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.DeletedOn)
				If Not colValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = colValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(ConfigLog.Columns.DeletedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same three cases again. Setting False is the only way shown here to put
				' DeletedOn back to null.
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(ConfigLog.Columns.DeletedOn)
				If Not value Then
					SetColumnValue(ConfigLog.Columns.DeletedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(ConfigLog.Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(ConfigLog.Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(ConfigLog.Columns.DeletedBy, value)
			End Set
		End Property

		''' <summary>
		''' The three dates are DateTime parameters, so they are always written as non-null values,
		''' and a null timestamp cannot be stored through this method.
		''' </summary>
		Public Shared Sub Insert(ByVal varTipo As String, ByVal varValorInicial As String, ByVal varValorFinal As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			' A fresh instance from the parameterless constructor is already marked new, so Save
			' inserts, and the database supplies Pk_ConfigLog.
			Dim item As ConfigLog = New ConfigLog()
			item.Tipo = varTipo
			item.ValorInicial = varValorInicial
			item.ValorFinal = varValorFinal
			' A DateTime parameter cannot be null. In Visual Basic, passing Nothing gives
			' DateTime's default value, and that value is what gets stored.
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' The user name given to Save comes from the web request when one exists. Outside a
			' request it comes from the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				' HttpContext.Current is checked first, so a call made during a web request
				' records the request's user rather than the thread principal.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				' Code that runs outside a web request, such as a background job, records whatever
				' name Thread.CurrentPrincipal's identity holds.
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Writes every column of the row with key varPk_ConfigLog without reading it first.
		''' Callers must pass the values to keep, not only the changed ones.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ConfigLog As Integer, ByVal varTipo As String, ByVal varValorInicial As String, ByVal varValorFinal As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim item As ConfigLog = New ConfigLog()
			' The key chooses which row Save updates. The other nine columns are all overwritten
			' with the arguments, including the dates, which cannot be null here.
			item.Pk_ConfigLog = varPk_ConfigLog
			item.Tipo = varTipo
			item.ValorInicial = varValorInicial
			item.ValorFinal = varValorFinal
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' The constructor marked the record as new. Clearing IsNew makes Save update the
			' existing row instead of inserting one.
			item.IsNew = False
			' Same choice of user name as in Insert: the request user inside a web request,
			' otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Indexes 0 to 9 follow the order in which GetTableSchema adds the columns.
		''' </summary>
		Public Shared ReadOnly Property Pk_ConfigLogColumn() As TableSchema.TableColumn
			Get
				' Each call goes through Schema, so asking for a column also builds the table
				' description if it does not exist yet.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property ValorFinalColumn() As TableSchema.TableColumn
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

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' DeletedBy is the last column added. A column added after it in GetTableSchema
				' would take index 10 and leave these ten indexes unchanged.
				Return Schema.Columns(9)
			End Get
		End Property

		''' <summary>
		''' These strings must match the ColumnName values set in GetTableSchema, because the
		''' properties look up their columns by these names.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			''' <summary>
			''' These are Shared fields, read as ConfigLog.Columns.Tipo and so on without creating
			''' the structure. This value keeps the database spelling PK_ConfigLog, although the
			''' field name is Pk_ConfigLog.
			''' </summary>
			Public Shared Pk_ConfigLog As String = "PK_ConfigLog"
			Public Shared Tipo As String = "Tipo"
			Public Shared ValorInicial As String = "ValorInicial"
			Public Shared ValorFinal As String = "ValorFinal"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			''' <summary>
			''' The fields are Shared but neither constant nor ReadOnly, so assigning one at run
			''' time would change which column every property that reads it uses.
			''' </summary>
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure

	End Class

End Namespace
