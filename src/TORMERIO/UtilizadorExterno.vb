' Maps one database table of external user accounts onto an ActiveRecord object through the base
' class. Every constructor first builds the table schema, once per type, and registers it with a
' named data provider. The typed properties then read and write column values by the names held in
' the Columns structure. Nullable flag and date columns are exposed as plain values with
' fallbacks, paired with HasValue properties that report or clear the null. Shared Insert and
' Update helpers fill a fresh object from their arguments and save it under the current user's
' name.
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.TORMERIO
	''' <summary>
	''' ActiveRecord class which wraps the U_UtilizadorExterno table.
	''' </summary>
	<Serializable()>
	Public Class UtilizadorExterno
		Inherits ActiveRecord(Of UtilizadorExterno)

#Region ". Default Settings ."

#Region ". Constructors ."
		''' <summary>
		''' Builds an empty record, with the schema first so that the defaults and the new-row mark
		''' that follow can refer to its columns.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults is used instead, and
		''' when it is False the columns are left unset. Either way the record is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults()
			End If
			MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by primary key after the defaults are set, and unlike the
		''' parameterless constructors it does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the row whose named column equals columnValue, following the same
		''' schema-then-defaults order as the key constructor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
#End Region

#End Region

#Region ". Schema and Query Accessor  ."
		''' <summary>
		''' Called at the top of every constructor so that the schema exists before any column is
		''' touched; repeated calls return early once the schema is initialised.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Builds the schema lazily on first shared access, so CreateQuery and the column accessors
		''' work without any instance having been created.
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
		''' Builds the column list only when the base reports the schema as not yet initialised. The
		''' order of the Add calls below fixes the indexes used by the column accessor properties,
		''' so inserting or reordering a column here shifts those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("U_UtilizadorExterno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPk_UtilizadorExterno As New TableSchema.TableColumn(schemaTable)
				colvarPk_UtilizadorExterno.ColumnName = "PK_UtilizadorExterno"
				colvarPk_UtilizadorExterno.DataType = DbType.Int32
				colvarPk_UtilizadorExterno.MaxLength = 0
				' The key is generated by the database, which is why Insert never assigns
				' Pk_UtilizadorExterno.
				colvarPk_UtilizadorExterno.AutoIncrement = True
				colvarPk_UtilizadorExterno.IsNullable = False
				colvarPk_UtilizadorExterno.IsPrimaryKey = True
				colvarPk_UtilizadorExterno.IsForeignKey = False
				colvarPk_UtilizadorExterno.IsReadOnly = False

				schemaTable.Columns.Add(colvarPk_UtilizadorExterno)

				Dim colvarLogin As New TableSchema.TableColumn(schemaTable)
				colvarLogin.ColumnName = "Login"
				' AnsiString maps to a non-Unicode string type, and 255 is the declared limit for
				' Login; Password below uses the same limit.
				colvarLogin.DataType = DbType.AnsiString
				colvarLogin.MaxLength = 255
				colvarLogin.AutoIncrement = False
				colvarLogin.IsNullable = True
				colvarLogin.IsPrimaryKey = False
				colvarLogin.IsForeignKey = False
				colvarLogin.IsReadOnly = False

				schemaTable.Columns.Add(colvarLogin)

				Dim colvarPassword As New TableSchema.TableColumn(schemaTable)
				colvarPassword.ColumnName = "Password"
				colvarPassword.DataType = DbType.AnsiString
				colvarPassword.MaxLength = 255
				colvarPassword.AutoIncrement = False
				colvarPassword.IsNullable = True
				colvarPassword.IsPrimaryKey = False
				colvarPassword.IsForeignKey = False
				colvarPassword.IsReadOnly = False

				schemaTable.Columns.Add(colvarPassword)

				Dim colvarAtivo As New TableSchema.TableColumn(schemaTable)
				colvarAtivo.ColumnName = "Ativo"
				' This boolean column is nullable, which is why the Ativo property reads it as
				' Boolean? and falls back to False.
				colvarAtivo.DataType = DbType.Boolean
				colvarAtivo.MaxLength = 0
				colvarAtivo.AutoIncrement = False
				colvarAtivo.IsNullable = True
				colvarAtivo.IsPrimaryKey = False
				colvarAtivo.IsForeignKey = False
				colvarAtivo.IsReadOnly = False

				schemaTable.Columns.Add(colvarAtivo)

				Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False

				schemaTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False

				schemaTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False

				schemaTable.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarDeletedBy)

				Dim colvarSaltedHash As New TableSchema.TableColumn(schemaTable)
				colvarSaltedHash.ColumnName = "SaltedHash"
				colvarSaltedHash.DataType = DbType.AnsiString
				colvarSaltedHash.MaxLength = 75
				colvarSaltedHash.AutoIncrement = False
				colvarSaltedHash.IsNullable = True
				colvarSaltedHash.IsPrimaryKey = False
				colvarSaltedHash.IsForeignKey = False
				colvarSaltedHash.IsReadOnly = False

				schemaTable.Columns.Add(colvarSaltedHash)

				' Once BaseSchema is set, the Schema property returns it without calling
				' SetSQLProps again.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("U_UtilizadorExterno", schemaTable)
			End If
		End Sub

#End Region

#Region ". Query Accessor  ."
		''' <summary>
		''' Starts a query over this table using the lazily built schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region ". Public Properties  ."

		<XmlAttribute("Pk_UtilizadorExterno")> _
		Public Property Pk_UtilizadorExterno() As Integer
			Get
				' Column values are read and written by name through the base class. The names
				' come from the Columns structure and must match the ColumnName strings in
				' GetTableSchema.
				Return GetColumnValue(Of Integer)(Columns.Pk_UtilizadorExterno)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_UtilizadorExterno, value)
			End Set
		End Property

		<XmlAttribute("Login")> _
		Public Property Login() As String
			Get
				Return GetColumnValue(Of String)(Columns.Login)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Login, value)
			End Set
		End Property

		<XmlAttribute("Password")> _
		Public Property Password() As String
			Get
				Return GetColumnValue(Of String)(Columns.Password)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Password, value)
			End Set
		End Property

		<XmlAttribute("Ativo")> _
		Public Property Ativo() As Boolean
			Get
				' A null Ativo reads as False, so False here does not distinguish a stored false
				' from a missing value; AtivoHasValue tells them apart.
				Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Ativo)
				If Not temp.HasValue Then
					Return False
				Else
					Return temp.Value
				End If
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Ativo, value)
			End Set
		End Property

		''' <summary>
		''' Reports whether Ativo is non-null. Setting it to False stores null. Setting it to True
		''' stores False only when the column is null and otherwise keeps the current value, so a
		''' stored True stays True.
		''' </summary>
		<XmlIgnore()> _
		Public Property AtivoHasValue() As Boolean
			Get
				Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Ativo)
				If temp Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Ativo)
				If Not value Then
					SetColumnValue(Columns.Ativo, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.Ativo, False)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null date reads as 1 January 1900. Writing that date back through the setter
				' stores a real value, after which CreatedOnHasValue returns True; to clear the
				' column, set CreatedOnHasValue to False instead.
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not temp.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return temp.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If temp Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				' Follows the same rule as AtivoHasValue: False clears the column to null, while
				' True fills a null with 1 January 1900 and leaves an existing date alone.
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
		Public Property ModifiedOn() As DateTime
			Get
				' Falls back to 1 January 1900 when null, like CreatedOn.
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not temp.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return temp.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If temp Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				' Uses the same 1900 fallback, so a DeletedOn that reads as that date may mean
				' there is no deletion date at all; DeletedOnHasValue tells the two cases apart.
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
				If Not temp.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return temp.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
				If temp Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

		<XmlAttribute("SaltedHash")> _
		Public Property SaltedHash() As String
			Get
				Return GetColumnValue(Of String)(Columns.SaltedHash)
			End Get
			Set(value As String)
				SetColumnValue(Columns.SaltedHash, value)
			End Set
		End Property

#End Region



#Region ". Public Methods ."
		''' <summary>
		''' Creates and saves a new row from the arguments. Every date argument is stored as given,
		''' so passing the 1900 fallback date writes that date rather than null, and Ativo is stored
		''' as a definite True or False.
		''' </summary>
		Public Shared Sub Insert(varLogin As String, _
										varPassword As String, _
										varAtivo As Boolean, _
										varCreatedOn As DateTime, _
										varCreatedBy As String, _
										varModifiedOn As DateTime, _
										varModifiedBy As String, _
										varDeletedOn As DateTime, _
										varDeletedBy As String, _
										varSaltedHash As String)
			' The parameterless constructor applies the defaults and marks the record new, so Save
			' inserts the row rather than updating one.
			Dim item As New UtilizadorExterno()

			item.Login = varLogin
			item.Password = varPassword
			item.Ativo = varAtivo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.SaltedHash = varSaltedHash

			' The saving user is the web request's user when a request context exists, and
			' otherwise the current thread's principal; that name is passed to Save.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Writes the supplied values to the row keyed by varPk_UtilizadorExterno, using a fresh
		''' object instead of loading the row first, so no current values are read from the
		''' database.
		''' </summary>
		Public Shared Sub Update(varPk_UtilizadorExterno As Integer, _
										 varLogin As String, _
										 varPassword As String, _
										 varAtivo As Boolean, _
										 varCreatedOn As DateTime, _
										 varCreatedBy As String, _
										 varModifiedOn As DateTime, _
										 varModifiedBy As String, _
										 varDeletedOn As DateTime, _
										 varDeletedBy As String, _
										 varSaltedHash As String)
			Dim item As New UtilizadorExterno()

			item.Pk_UtilizadorExterno = varPk_UtilizadorExterno
			item.Login = varLogin
			item.Password = varPassword
			item.Ativo = varAtivo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.SaltedHash = varSaltedHash
			' Clearing IsNew after the constructor's MarkNew makes Save treat the object as an
			' existing row, identified by the key set above, instead of inserting it.
			item.IsNew = False

			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

#Region ". Table Column Definitions ."
        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema, and each accessor below relies on
        ''' that add order; for example, index 10 is SaltedHash, the eleventh Add.
        ''' </summary>
        Public Shared ReadOnly Property Pk_UtilizadorExternoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

        Public Shared ReadOnly Property LoginColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

        Public Shared ReadOnly Property PasswordColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

        Public Shared ReadOnly Property SaltedHashColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

#End Region

#Region ". Columns Struct  ."
		''' <summary>
		''' Holds the column name strings used by the property getters and setters. Each must equal
		''' the ColumnName given in GetTableSchema, for example PK_UtilizadorExterno with an
		''' upper-case PK, even though the property is named Pk_UtilizadorExterno.
		''' </summary>
		Public Structure Columns
			Public x As Integer
			Public Shared Pk_UtilizadorExterno As String = "PK_UtilizadorExterno"
			Public Shared Login As String = "Login"
			Public Shared Password As String = "Password"
			Public Shared Ativo As String = "Ativo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public Shared SaltedHash As String = "SaltedHash"
	 End Structure
#End Region

	End Class

End Namespace
