' Defines two types for the dbo.ME_Agrupamentos table on the SubSonicProviderInovarPessoal
' provider: a SubSonic ActiveRecord with one property per column, and a list type whose Filter
' prunes loaded records in memory. The record builds and caches its schema before applying
' defaults or loading. It reads and writes columns by the names in its Columns structure, and maps
' null integer and boolean columns to 0 and False, with separate HasValue properties that expose
' the null. Filter reads each record's property values by reflection and compares them with the
' list's where conditions.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' Strongly-typed collection for the Me_Agrupamento class.
	''' </summary>
	<Serializable()> _
	Public Class Me_AgrupamentoCollection
		Inherits ActiveList(Of Me_Agrupamento, Me_AgrupamentoCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Removes, in place, each item whose property differs from any Equals condition, and
		''' returns this same list rather than a copy. It walks backwards so that removing item i
		''' leaves the indices of the items still to visit unchanged.
		''' </summary>
		Public Function Filter() As Me_AgrupamentoCollection
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_Agrupamento = Me(i)
				' The first failing condition removes the item, and Exit For skips the remaining
				' conditions, so an item is removed at most once.
				For Each wh As SubSonic.Where In wheres
					Dim compare As Boolean = False
					' Looks up a property whose name equals the where column name, using reflection
					' that ignores case.
					Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					' For example, a condition on column PK_Agrupamento finds the property
					' Pk_Agrupamento; a write-only property is skipped and never removes anything.
					If val.CanRead Then
						Dim colValue As Object = val.GetValue(item, Nothing)
						Select Case wh.Comparison
							Case Comparison.Equals
								' Object.Equals compares the boxed values, so an Integer 5 matches
								' a parameter of Integer 5 but not a Long 5 or the string "5".
								If Not Object.Equals(colValue, wh.ParameterValue) Then
									compare = True
								End If
							' Conditions with any other comparison kind leave the item in the
							' list.
							Case Else
						End Select
					End If
					If compare Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
End Namespace
Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' This is an ActiveRecord class which wraps the ME_Agrupamentos table.
	''' </summary>
	<Serializable()> _
	Public Class Me_Agrupamento
		Inherits ActiveRecord(Of Me_Agrupamento)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Same construction order as the other records: schema, then column defaults, then the new
		''' flag.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' InitSetDefaults is skipped, so only a True argument applies any defaults.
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

		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema Accessor"

		''' <summary>
		''' Builds the schema lazily so that shared members work before any record exists.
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
		''' The order of the Adds below fixes the indices used by the column shortcut properties
		''' further down.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("ME_Agrupamentos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPk_Agrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_Agrupamento.ColumnName = "PK_Agrupamento"
				colvarPk_Agrupamento.DataType = DbType.Int32
				colvarPk_Agrupamento.MaxLength = 0
				' The database generates this key, which is why only Update sets it.
				colvarPk_Agrupamento.AutoIncrement = True
				colvarPk_Agrupamento.IsNullable = False
				colvarPk_Agrupamento.IsPrimaryKey = True
				colvarPk_Agrupamento.IsForeignKey = False
				colvarPk_Agrupamento.IsReadOnly = False

				schema.Columns.Add(colvarPk_Agrupamento)

				Dim colvarCod_Agrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCod_Agrupamento.ColumnName = "Cod_Agrupamento"
				colvarCod_Agrupamento.DataType = DbType.Int32
				colvarCod_Agrupamento.MaxLength = 0
				colvarCod_Agrupamento.AutoIncrement = False
				colvarCod_Agrupamento.IsNullable = True
				colvarCod_Agrupamento.IsPrimaryKey = False
				colvarCod_Agrupamento.IsForeignKey = False
				colvarCod_Agrupamento.IsReadOnly = False

				schema.Columns.Add(colvarCod_Agrupamento)

				Dim colvarNome_Agrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNome_Agrupamento.ColumnName = "Nome_Agrupamento"
				colvarNome_Agrupamento.DataType = DbType.AnsiString
				colvarNome_Agrupamento.MaxLength = 255
				colvarNome_Agrupamento.AutoIncrement = False
				colvarNome_Agrupamento.IsNullable = True
				colvarNome_Agrupamento.IsPrimaryKey = False
				colvarNome_Agrupamento.IsForeignKey = False
				colvarNome_Agrupamento.IsReadOnly = False

				schema.Columns.Add(colvarNome_Agrupamento)

				Dim colvarIlhas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIlhas.ColumnName = "Ilhas"
				' A nullable Boolean column, which is why its property needs the null-to-False
				' mapping below.
				colvarIlhas.DataType = DbType.Boolean
				colvarIlhas.MaxLength = 0
				colvarIlhas.AutoIncrement = False
				colvarIlhas.IsNullable = True
				colvarIlhas.IsPrimaryKey = False
				colvarIlhas.IsForeignKey = False
				colvarIlhas.IsReadOnly = False

				schema.Columns.Add(colvarIlhas)

				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_Agrupamentos", schema)
			End If
		End Sub

		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

		#Region "Props"

		<XmlAttribute("Pk_Agrupamento")> _
		Public Property Pk_Agrupamento() As Integer
			Get
				' Read as a plain Integer because the key column is not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_Agrupamento)
			End Get
			Set (ByVal Value As Integer)
				SetColumnValue(Columns.Pk_Agrupamento, Value)
			End Set
		End Property

		<XmlAttribute("Cod_Agrupamento")> _
		Public Property Cod_Agrupamento() As Integer
			Get
				' A null comes back as 0, indistinguishable from a stored 0;
				' Cod_AgrupamentoHasValue separates the two.
				Dim varValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Agrupamento)
				If Not varValue.HasValue Then
					Return 0
				Else
					Return varValue.Value
				End If
			End Get
			Set (ByVal Value As Integer)
				SetColumnValue(Columns.Cod_Agrupamento, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Cod_AgrupamentoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Agrupamento) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim varValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Agrupamento)
				'we're changing it, and it wasn't null ' Types like Byte[] can't be cast like this, so they're always treated as having a value
				If Not value Then
					SetColumnValue(Columns.Cod_Agrupamento, Nothing)
				ElseIf value And Not varValue.HasValue Then
					SetColumnValue(Columns.Cod_Agrupamento, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Nome_Agrupamento")> _
		Public Property Nome_Agrupamento() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome_Agrupamento)
			End Get
			Set (ByVal Value As String)
				SetColumnValue(Columns.Nome_Agrupamento, Value)
			End Set
		End Property

		<XmlAttribute("Ilhas")> _
		Public Property Ilhas() As Boolean
			Get
				' A null reads as False, so False and null look alike here; IlhasHasValue tells
				' them apart.
				Dim varValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ilhas)
				If Not varValue.HasValue Then
					Return False
				Else
					Return varValue.Value
				End If
			End Get
			Set (ByVal Value As Boolean)
				SetColumnValue(Columns.Ilhas, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property IlhasHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Ilhas) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				' Setting True on a null column stores False, not True, so after IlhasHasValue =
				' True the Ilhas property still reads False; an existing value is left unchanged.
				Dim varValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ilhas)
				'we're changing it, and it wasn't null ' Types like Byte[] can't be cast like this, so they're always treated as having a value
				If Not value Then
					SetColumnValue(Columns.Ilhas, Nothing)
				ElseIf value And Not varValue.HasValue Then
					SetColumnValue(Columns.Ilhas, False)
				End If
			End Set
		End Property
		#End Region

		#Region "Methods"

		'''<summary>
		'''Inserts a record, can be used with the Object Data Source
		'''</summary>
		Public Overloads Shared Sub Insert(ByVal varCod_Agrupamento As Integer,varNome_Agrupamento As String,varIlhas As Boolean)
			' A new record from the parameterless constructor is marked new, so Save inserts and
			' the database assigns PK_Agrupamento. The parameters cannot be null, so all three
			' columns get concrete values.
			Dim item As Me_Agrupamento = New Me_Agrupamento()

			item.Cod_Agrupamento = varCod_Agrupamento

			item.Nome_Agrupamento = varNome_Agrupamento

			item.Ilhas = varIlhas

			' The user name passed to Save comes from the web request when one exists and from the
			' thread principal otherwise.
			If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		'''<summary>
		'''Updates a record, can be used with the Object Data Source
		'''</summary>
		Public Overloads Shared Sub Update(ByVal varPk_Agrupamento As Integer,varCod_Agrupamento As Integer,varNome_Agrupamento As String,varIlhas As Boolean)
			' No row is loaded; every column value is taken from the arguments.
			Dim item As Me_Agrupamento = New Me_Agrupamento()

			item.Pk_Agrupamento = varPk_Agrupamento

			item.Cod_Agrupamento = varCod_Agrupamento

			item.Nome_Agrupamento = varNome_Agrupamento

			item.Ilhas = varIlhas

			' Clears the new flag so that Save treats this as the existing row with key
			' varPk_Agrupamento instead of inserting.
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
		''' Indices 0 to 3 follow the Add order in GetTableSchema, from PK_Agrupamento to Ilhas.
		''' </summary>
		Public Shared ReadOnly Property Pk_AgrupamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Cod_AgrupamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Nome_AgrupamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property IlhasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure needs at least one instance variable; the shared column
			''' names are what callers use.
			''' </summary>
			Public x As Integer
			Public Shared Pk_Agrupamento As String = "PK_Agrupamento"
			Public Shared Cod_Agrupamento As String = "Cod_Agrupamento"
			Public Shared Nome_Agrupamento As String = "Nome_Agrupamento"
			Public Shared Ilhas As String = "Ilhas"
		End Structure

		#End Region
	End Class
End Namespace
