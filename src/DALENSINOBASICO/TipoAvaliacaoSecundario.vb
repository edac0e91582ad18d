' Maps the dbo.C_TipoAvaliacaoSecundario table, a key plus a description of up to 250 characters
' reached through the SubSonicProviderEnsinoBasico provider, to a SubSonic ActiveRecord type. A
' matching ActiveList collection can filter its loaded items in memory. Constructors build and
' register the shared schema before defaulting or loading values, properties read and write
' through the Columns names, and Insert and Update save under the current identity name.
Imports SubSonic
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Collection of TipoAvaliacaoSecundario records whose Filter narrows the already loaded list
	''' in place instead of querying the database.
	''' </summary>
	<Serializable()> _
	Public Class TipoAvaliacaoSecundarioCollection
		Inherits ActiveList(Of TipoAvaliacaoSecundario, TipoAvaliacaoSecundarioCollection)
		Public Sub New()
		End Sub
		''' <summary>
		''' Walks the list from the last index down so that removing an item does not shift items
		''' not yet visited. For each entry in wheres, the item property with that column name is
		''' found ignoring case and read; under an Equals comparison, a value differing from the
		''' parameter removes the item. For example, a where of Descricao Equals "A" keeps items
		''' whose Descricao is "A" and removes the rest. Other comparison kinds remove nothing, and
		''' the same shortened collection is returned.
		''' </summary>
		Public Function Filter() As TipoAvaliacaoSecundarioCollection
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TipoAvaliacaoSecundario = Me(i)
				For Each w As Where In wheres
					Dim isMatch As Boolean = False
					Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If prop.CanRead Then
						Dim compareTo As Object = prop.GetValue(item, Nothing)
						Select Case w.Comparison
							Case Comparison.Equals
								If (Not Object.Equals(compareTo, w.ParameterValue)) Then
									isMatch = True
								End If
						End Select
					End If
					If isMatch Then
						' Exit For stops checking the remaining wheres once the item is gone, so
						' it is removed only once.
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function


	End Class

	''' <summary>
	''' Record for one C_TipoAvaliacaoSecundario row, built and persisted like the other table
	''' classes.
	''' </summary>
	<Serializable()> _
	 Public Class TipoAvaliacaoSecundario
		Inherits ActiveRecord(Of TipoAvaliacaoSecundario)
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		''' <summary>
		''' With False no defaults are applied; with True, ForceDefaults replaces SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
#Region " Persistance and Query Control "
		Private Sub InitSetDefaults()
			Me.SetDefaults()
		End Sub
		''' <summary>
		''' Loads the row with this primary key after defaults are set, so loaded values replace
		''' them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region " Schema Accessor "
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		''' <summary>
		''' Built once per type because of the IsSchemaInitialized check; the Add order sets index 0
		''' for the key and 1 for Descricao in the Typed Columns accessors.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("C_TipoAvaliacaoSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPk_TipoAvaliacaoSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_TipoAvaliacaoSecundario.ColumnName = "PK_TipoAvaliacaoSecundario"
				colvarPk_TipoAvaliacaoSecundario.DataType = DbType.Int32
				colvarPk_TipoAvaliacaoSecundario.MaxLength = 0
				' AutoIncrement key, so Insert does not set it.
				colvarPk_TipoAvaliacaoSecundario.AutoIncrement = True
				colvarPk_TipoAvaliacaoSecundario.IsNullable = False
				colvarPk_TipoAvaliacaoSecundario.IsPrimaryKey = True
				colvarPk_TipoAvaliacaoSecundario.IsForeignKey = False
				colvarPk_TipoAvaliacaoSecundario.IsReadOnly = False
				schema.Columns.Add(colvarPk_TipoAvaliacaoSecundario)

				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 250
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schema.Columns.Add(colvarDescricao)

				' Registering under the table name lets queries on the provider resolve this table
				' to the schema just built.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_TipoAvaliacaoSecundario", schema)
			End If
		End Sub
#End Region

#Region " Query Accessor "
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region " Props "

		<XmlAttribute("Pk_TipoAvaliacaoSecundario")> _
		Public Property Pk_TipoAvaliacaoSecundario() As Int32
			Get
				Return GetColumnValue(Of Int32)(Columns.Pk_TipoAvaliacaoSecundario)
			End Get
			Set(ByVal value As Int32)
				SetColumnValue(Columns.Pk_TipoAvaliacaoSecundario, value)
			End Set
		End Property
		<XmlAttribute("Descricao")> _
		Public Property Descricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property

#End Region

#Region " Methods "
		''' <summary>
		''' Inserts a row with only a description, the key coming from the database; Save gets the
		''' ASP.NET user name inside a web request and the thread principal's name otherwise.
		''' </summary>
		Public Shared Sub Insert(ByVal varDescricao As String)
			Dim item As New TipoAvaliacaoSecundario()

			item.Descricao = varDescricao
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If


		End Sub

		''' <summary>
		''' Updates Descricao for the given key without loading the row first; clearing IsNew makes
		''' Save issue an update instead of an insert.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_TipoAvaliacaoSecundario As Int32, ByVal varDescricao As String)
			Dim item As New TipoAvaliacaoSecundario()

			item.Pk_TipoAvaliacaoSecundario = varPk_TipoAvaliacaoSecundario
			item.Descricao = varDescricao
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub


#End Region

#Region " Typed Columns "

		Public Shared ReadOnly Property Pk_TipoAvaliacaoSecundarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Column name constants used by the properties; x exists because a Visual Basic structure
		''' needs at least one instance field.
		''' </summary>
		Public Structure Columns
			Public x As Integer
			Public Shared Pk_TipoAvaliacaoSecundario As String = "PK_TipoAvaliacaoSecundario"
			Public Shared Descricao As String = "Descricao"

		End Structure

#End Region
	End Class

End Namespace
