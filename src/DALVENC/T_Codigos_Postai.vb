' Maps the T_CODIGOS_POSTAIS table in the "dbo" schema to a SubSonic active record with five
' columns: a caller-supplied integer key, three length-limited strings and a non-null boolean.
' Every constructor first builds the shared schema once and registers it with the provider
' "SubSonicProviderVencimentosP", then either marks the record new or loads a row. Properties read
' and write column values by the names in the Columns structure, and the shared Insert and Update
' methods save records under the current user's name.
Option Strict On
Option Explicit On
Imports System
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the T_CODIGOS_POSTAIS table.
''' </summary>
<Serializable()> _
Public Class T_Codigos_Postai
	Inherits ActiveRecord(Of T_Codigos_Postai)

	#Region " .ctors and Default Settings "

	''' <summary>
	''' The schema must exist before SetDefaults fills column values, and MarkNew makes the next
	''' Save an insert.
	''' </summary>
	Public Sub New()

		SetSQLProps()
		Call InitSetDefaults()
		MarkNew()
	End Sub

	''' <summary>
	''' True applies the database column defaults through ForceDefaults instead of SetDefaults;
	''' False leaves values unset, and either way the record is marked new.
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
	''' Loads the row whose ID_Codigo_Postal equals keyID; the defaults set first are replaced by
	''' the loaded values.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads a row by matching one column, named as in the Columns structure, against columnValue.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName, columnValue)
	End Sub

	#End Region

	#Region " Schema and Query Accessor  "

	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

	''' <summary>
	''' Builds the schema on first access, so CreateQuery and the column accessors work before any
	''' instance exists.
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
	''' The body runs only while the schema is uninitialized, so later constructor calls reuse one
	''' schema. The order of the Add calls fixes the indexes read in the Columns Struct region.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("T_CODIGOS_POSTAIS", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns

			Dim colvarId_Codigo_Postal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarId_Codigo_Postal.ColumnName = "ID_Codigo_Postal"
			colvarId_Codigo_Postal.DataType = DbType.Int32
			colvarId_Codigo_Postal.MaxLength = 0
			' The key is not generated by the database, so callers must set Id_Codigo_Postal
			' before inserting.
			colvarId_Codigo_Postal.AutoIncrement = False
			colvarId_Codigo_Postal.IsNullable = False
			colvarId_Codigo_Postal.IsPrimaryKey = True
			colvarId_Codigo_Postal.IsForeignKey = False
			colvarId_Codigo_Postal.IsReadOnly = False
			schema.Columns.Add(colvarId_Codigo_Postal)

			Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCodigo.ColumnName = "Codigo"
			colvarCodigo.DataType = DbType.[String]
			colvarCodigo.MaxLength = 4
			colvarCodigo.AutoIncrement = False
			colvarCodigo.IsNullable = True
			colvarCodigo.IsPrimaryKey = False
			colvarCodigo.IsForeignKey = False
			colvarCodigo.IsReadOnly = False
			schema.Columns.Add(colvarCodigo)

			Dim colvarCP3 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCP3.ColumnName = "CP3"
			colvarCP3.DataType = DbType.[String]
			colvarCP3.MaxLength = 3
			colvarCP3.AutoIncrement = False
			colvarCP3.IsNullable = True
			colvarCP3.IsPrimaryKey = False
			colvarCP3.IsForeignKey = False
			colvarCP3.IsReadOnly = False
			schema.Columns.Add(colvarCP3)

			Dim colvarLocalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarLocalidade.ColumnName = "Localidade"
			colvarLocalidade.DataType = DbType.[String]
			colvarLocalidade.MaxLength = 25
			colvarLocalidade.AutoIncrement = False
			colvarLocalidade.IsNullable = True
			colvarLocalidade.IsPrimaryKey = False
			colvarLocalidade.IsForeignKey = False
			colvarLocalidade.IsReadOnly = False
			schema.Columns.Add(colvarLocalidade)

			Dim colvarAntigos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAntigos.ColumnName = "Antigos"
			colvarAntigos.DataType = DbType.[Boolean]
			colvarAntigos.MaxLength = 0
			colvarAntigos.AutoIncrement = False
			colvarAntigos.IsNullable = False
			colvarAntigos.IsPrimaryKey = False
			colvarAntigos.IsForeignKey = False
			colvarAntigos.IsReadOnly = False
			schema.Columns.Add(colvarAntigos)

			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderVencimentosP").AddSchema("T_CODIGOS_POSTAIS", schema)
		End If
	End Sub

	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function

	#End Region

	#Region " Props "

	<XmlAttribute("Id_Codigo_Postal")> _
	Public Property Id_Codigo_Postal() As Integer
		Get
			' Values live in the record's column store, looked up by column name, not in fields of
			' this class.
			Return GetColumnValue(Of Integer)(Columns.Id_Codigo_Postal)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id_Codigo_Postal, value)
		End Set
	End Property

	<XmlAttribute("Codigo")> _
	Public Property Codigo() As String
		Get
			Return GetColumnValue(Of String)(Columns.Codigo)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Codigo, value)
		End Set
	End Property

	<XmlAttribute("CP3")> _
	Public Property CP3() As String
		Get
			Return GetColumnValue(Of String)(Columns.CP3)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CP3, value)
		End Set
	End Property

	<XmlAttribute("Localidade")> _
	Public Property Localidade() As String
		Get
			Return GetColumnValue(Of String)(Columns.Localidade)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Localidade, value)
		End Set
	End Property

	<XmlAttribute("Antigos")> _
	Public Property Antigos() As Boolean
		Get
			Return GetColumnValue(Of Boolean)(Columns.Antigos)
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Antigos, value)
		End Set
	End Property

	#End Region


	#Region " Typed Columns "

	''' <summary>
	''' The audit name is the web request user when an HttpContext exists, otherwise the thread
	''' principal, so the call works in web and non-web hosts.
	''' </summary>
	Public Shared Sub Insert(ByVal varId_Codigo_Postal As Integer, ByVal varCodigo As String, ByVal varCP3 As String, ByVal varLocalidade As String, ByVal varAntigos As Boolean)
		Dim item As T_Codigos_Postai = New T_Codigos_Postai()

		item.Id_Codigo_Postal = varId_Codigo_Postal

		item.Codigo = varCodigo

		item.CP3 = varCP3

		item.Localidade = varLocalidade

		item.Antigos = varAntigos

		If (System.Web.HttpContext.Current IsNot Nothing) Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	''' <summary>
	''' Builds a record without loading it, then clears IsNew so Save writes an update keyed by
	''' varId_Codigo_Postal, overwriting all four other columns.
	''' </summary>
	Public Shared Sub Update(ByVal varId_Codigo_Postal As Integer, ByVal varCodigo As String, ByVal varCP3 As String, ByVal varLocalidade As String, ByVal varAntigos As Boolean)
		Dim item As T_Codigos_Postai = New T_Codigos_Postai()

		item.Id_Codigo_Postal = varId_Codigo_Postal

		item.Codigo = varCodigo

		item.CP3 = varCP3

		item.Localidade = varLocalidade

		item.Antigos = varAntigos

		item.IsNew = False

		If (System.Web.HttpContext.Current IsNot Nothing) Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	#End Region

	#Region " Columns Struct "
	''' <summary>
	''' Index 0 is the first column added in GetTableSchema; every accessor below depends on that
	''' order.
	''' </summary>
	Public Shared ReadOnly Property Id_Codigo_PostalColumn() as TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property

	Public Shared ReadOnly Property CodigoColumn() as TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property

	Public Shared ReadOnly Property CP3Column() as TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property

	Public Shared ReadOnly Property LocalidadeColumn() as TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property

	Public Shared ReadOnly Property AntigosColumn() as TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property

	''' <summary>
	''' Visual Basic requires a structure to declare an instance field, hence x; the shared strings
	''' are the database column names used by the properties and LoadByParam.
	''' </summary>
	Public Structure Columns
	Dim x as Integer
	Public Shared Id_Codigo_Postal as String = "ID_Codigo_Postal"
	Public Shared Codigo as String = "Codigo"
	Public Shared CP3 as String = "CP3"
	Public Shared Localidade as String = "Localidade"
	Public Shared Antigos as String = "Antigos"
	End Structure

	#End Region

End Class
End Namespace
