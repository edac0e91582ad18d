' Maps the dbo F_TipoMovimentoFolhaCofre table onto a SubSonic ActiveRecord so one row can be
' created, loaded, edited and saved as an object. Every constructor first calls SetSQLProps, which
' builds the column schema once, stores it in BaseSchema and registers it with the named provider;
' only then does it set defaults and either mark the record new or load a row. Typed properties
' read and write values through GetColumnValue and SetColumnValue, keyed by the name strings in
' the Columns structure. Nullable date and integer columns pair a non-null property with a
' HasValue flag. The shared Insert and Update build a fresh record from arguments and save it
' under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

	''' <summary>
	''' This is an ActiveRecord class which wraps the F_TipoMovimentoFolhaCofre table.
	''' </summary>
	<Serializable()> _
	Public Class TipoMovimentoFolhaCofre
		Inherits ActiveRecord(Of TipoMovimentoFolhaCofre)

#Region "Constructors"

		''' <summary>
		''' Applies SetDefaults and then MarkNew, so a later Save issues an INSERT rather than an
		''' UPDATE.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' With True, ForceDefaults takes the column defaults; with False neither ForceDefaults nor
		''' SetDefaults runs, so the columns start unset before MarkNew.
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
		''' Loads the row whose primary key equals keyID; the schema must exist first because
		''' LoadByKey uses it to build the query.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by matching one column against a value; pass a name from the Columns structure so
		''' it matches the schema spelling.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

#End Region

#Region "Schema and Query Accessor"

		''' <summary>
		''' Called at the top of every constructor so column metadata exists before any value is
		''' read, written or loaded.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Builds the schema on demand when BaseSchema is still unset, so shared callers such as
		''' CreateQuery and the column accessors work before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		Private Shared Sub GetTableSchema()
			' The IsSchemaInitialized guard stops later constructions from rebuilding the schema
			' and registering it with the provider a second time.
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("F_TipoMovimentoFolhaCofre", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns

				Dim colvarPkTipoMovimentoFolhaCofre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPkTipoMovimentoFolhaCofre.ColumnName = "PK_TipoMovimentoFolhaCofre"
				colvarPkTipoMovimentoFolhaCofre.DataType = DbType.Int32
				colvarPkTipoMovimentoFolhaCofre.MaxLength = 0
				' The key is an identity column filled by the database on insert, which is why
				' Insert never assigns Pk_TipoMovimentoFolhaCofre.
				colvarPkTipoMovimentoFolhaCofre.AutoIncrement = True
				colvarPkTipoMovimentoFolhaCofre.IsNullable = False
				colvarPkTipoMovimentoFolhaCofre.IsPrimaryKey = True
				colvarPkTipoMovimentoFolhaCofre.IsForeignKey = False
				colvarPkTipoMovimentoFolhaCofre.IsReadOnly = False
				tblSchema.Columns.Add(colvarPkTipoMovimentoFolhaCofre)

				Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarTipo.ColumnName = "Tipo"
				' AnsiString with MaxLength 50 describes a non-Unicode text column of at most 50
				' characters; Descricao below allows 255.
				colvarTipo.DataType = DbType.AnsiString
				colvarTipo.MaxLength = 50
				colvarTipo.AutoIncrement = False
				colvarTipo.IsNullable = True
				colvarTipo.IsPrimaryKey = False
				colvarTipo.IsForeignKey = False
				colvarTipo.IsReadOnly = False
				tblSchema.Columns.Add(colvarTipo)

				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 255
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				tblSchema.Columns.Add(colvarDescricao)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedBy)

				' Added last, so it sits at position 7, the index CodigoInternoTipoMovimentoColumn
				' relies on.
				Dim colvarCodigoInternoTipoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCodigoInternoTipoMovimento.ColumnName = "CodigoInternoTipoMovimento"
				colvarCodigoInternoTipoMovimento.DataType = DbType.Int32
				colvarCodigoInternoTipoMovimento.MaxLength = 0
				colvarCodigoInternoTipoMovimento.AutoIncrement = False
				colvarCodigoInternoTipoMovimento.IsNullable = True
				colvarCodigoInternoTipoMovimento.IsPrimaryKey = False
				colvarCodigoInternoTipoMovimento.IsForeignKey = False
				colvarCodigoInternoTipoMovimento.IsReadOnly = False
				tblSchema.Columns.Add(colvarCodigoInternoTipoMovimento)

				' BaseSchema is set before registration so Schema returns this table; AddSchema
				' lets the provider resolve the table name to the same metadata.
				BaseSchema = tblSchema
				'register this schema with the IDataService
				DataService.Providers("SubSonicProviderGallerex").AddSchema("F_TipoMovimentoFolhaCofre", tblSchema)
			End If
		End Sub

		''' <summary>
		''' Reading Schema here builds the schema if needed, so the returned Query always targets
		''' this table's columns.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		''' <summary>
		''' The property is spelled Pk_ while the database column is PK_; the Columns field carries
		''' the database spelling used for lookups.
		''' </summary>
		<XmlAttribute("Pk_TipoMovimentoFolhaCofre")> _
		Public Property Pk_TipoMovimentoFolhaCofre() As Int32
			Get
				Return GetColumnValue(Of Int32)(Columns.Pk_TipoMovimentoFolhaCofre)
			End Get
			Set(value As Int32)
				SetColumnValue(Columns.Pk_TipoMovimentoFolhaCofre, value)
			End Set
		End Property

		<XmlAttribute("Tipo")> _
		Public Property Tipo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Tipo)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property

		<XmlAttribute("Descricao")> _
		Public Property Descricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim COLVALUE As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				' A null column reads as 1 January 1900, so a null date and a stored 1900-01-01
				' look the same here; use CreatedOnHasValue to tell them apart.
				Return If(COLVALUE Is Nothing, New DateTime(1900,1,1), COLVALUE)
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		''' <summary>
		''' Reading reports whether the column is null; writing False stores null, and writing True
		''' on a null column stores 1900-01-01 while leaving an existing date untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue) Then
					Return True
				else
					return false
				End If
			End Get
			Set(value As Boolean)
				Dim COLVALUE As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				if (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				else
					' Value is already known to be True in this branch, so only the null check
					' matters; an existing date is never overwritten.
					If (value And Not COLVALUE.HasValue) Then SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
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
				Dim COLVALUE As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				' Same rule as CreatedOn: a null ModifiedOn reads as 1 January 1900.
				Return If(COLVALUE Is Nothing, New DateTime(1900,1,1), COLVALUE)
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		''' <summary>
		''' Same contract as CreatedOnHasValue, applied to ModifiedOn.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue) Then
					Return True
				else
					return false
				End If
			End Get
			Set(value As Boolean)
				Dim COLVALUE As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				if (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				else
					If (value And Not COLVALUE.HasValue) Then SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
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

		<XmlAttribute("CodigoInternoTipoMovimento")> _
		Public Property CodigoInternoTipoMovimento() As Int32
			Get
				Dim COLVALUE As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.CodigoInternoTipoMovimento)
				' A null code reads as 0, so a row with no code and a row storing 0 both return 0
				' here.
				Return If(COLVALUE Is Nothing, 0, COLVALUE)
			End Get
			Set(value As Int32)
				SetColumnValue(Columns.CodigoInternoTipoMovimento, value)
			End Set
		End Property
		''' <summary>
		''' Setting True on a null column stores 0; setting False stores null.
		''' </summary>
		<XmlIgnore()> _
		Public Property CodigoInternoTipoMovimentoHasValue() As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of Int32))(Columns.CodigoInternoTipoMovimento).HasValue) Then
					Return True
				else
					return false
				End If
			End Get
			Set(value As Boolean)
				Dim COLVALUE As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.CodigoInternoTipoMovimento)
				if (Not value) Then
					SetColumnValue(Columns.CodigoInternoTipoMovimento, Nothing)
				else
					If (value And Not COLVALUE.HasValue) Then SetColumnValue(Columns.CodigoInternoTipoMovimento, 0)
				End If
			End Set
		End Property

#End Region


#Region "ForeignKey Properties"

#End Region

#Region "Methods"


		''' <summary>
		''' Uses the default constructor, so the record is already marked new and Save inserts it;
		''' the date and code arguments are non-nullable, so these columns are always stored with a
		''' value and never null.
		''' </summary>
		Public Shared Sub Insert(varTipo As String, varDescricao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varCodigoInternoTipoMovimento As Int32)
			Dim item As New TipoMovimentoFolhaCofre()

			item.Tipo = varTipo

			item.Descricao = varDescricao

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.CodigoInternoTipoMovimento = varCodigoInternoTipoMovimento

			' Under a web request the request user's name is used for the save; otherwise the
			' current thread principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub


		''' <summary>
		''' Never reads the existing row: it builds a record carrying the key and all seven values,
		''' so every column is overwritten, including CreatedOn and CreatedBy; callers must pass
		''' current values for anything they mean to keep.
		''' </summary>
		Public Shared Sub Update(varPk_TipoMovimentoFolhaCofre As Int32, varTipo As String, varDescricao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varCodigoInternoTipoMovimento As Int32)
			Dim item As New TipoMovimentoFolhaCofre()

			item.Pk_TipoMovimentoFolhaCofre = varPk_TipoMovimentoFolhaCofre

			item.Tipo = varTipo

			item.Descricao = varDescricao

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.CodigoInternoTipoMovimento = varCodigoInternoTipoMovimento

			' The default constructor marked the record new; clearing IsNew makes Save update the
			' row with this key instead of inserting a new one.
			item.IsNew = False

			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

	  #Region "Columns Struct"
		''' <summary>
		''' These accessors index Schema.Columns by position, 0 to 7, following the order of
		''' Columns.Add in GetTableSchema; reordering those calls changes what each accessor
		''' returns.
		''' </summary>
		Public Shared ReadOnly Property Pk_TipoMovimentoFolhaCofreColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property CodigoInternoTipoMovimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property



	  #End Region
	#Region "Columns Struct"
	''' <summary>
	''' Holds the column-name strings used by the typed properties and by LoadByParam callers; the x
	''' field exists because a Visual Basic structure must declare at least one instance member.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		''' <summary>
		''' Keeps the uppercase PK_ spelling that matches the database column, unlike the property
		''' name.
		''' </summary>
		Public Shared Pk_TipoMovimentoFolhaCofre As String = "PK_TipoMovimentoFolhaCofre"
		Public Shared Tipo As String = "Tipo"
		Public Shared Descricao As String = "Descricao"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared CodigoInternoTipoMovimento As String = "CodigoInternoTipoMovimento"

	End Structure

#End Region

	End Class

End Namespace
