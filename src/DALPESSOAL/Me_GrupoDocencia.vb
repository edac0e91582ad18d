' Maps the ME_GrupoDocencia table onto a SubSonic ActiveRecord type and a matching list type. The
' table has an auto-numbered integer key and two nullable text columns of up to 255 characters.
' Every constructor and the shared Schema property go through SetSQLProps, which builds the table
' schema once per type and registers it with the data provider so queries and saves can find it.
' Properties read and write column values keyed by the names in the Columns structure. The shared
' Insert and Update helpers fill a fresh instance and save it under the current user's name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the Me_GrupoDocencium class.
	''' </summary>
	<Serializable()> _
	Public Class Me_GrupoDocenciumCollection
		Inherits ActiveList(Of Me_GrupoDocencium, Me_GrupoDocenciumCollection)
		''' <summary>
		''' Removes, in place, each loaded item that fails an Equals where clause, and returns this
		''' same list; clauses with any other comparison leave items alone. The property is found by
		''' reflection on the clause's column name, ignoring case, which is what lets a clause on
		''' "PK_GrupoDocencia" reach the Pk_GrupoDocencia property. Example: items with CodGrup "A",
		''' "B", "A" and one clause CodGrup = "A" leave two items.
		''' </summary>
		Public Function Filter() As Me_GrupoDocenciumCollection
			' Walks backwards so that removing an item does not shift the indexes still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_GrupoDocencium = Me(i)
				For Each test As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case test.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals needs matching types as well as values, so a Long
								' parameter never equals this Integer key.
								If Not Object.Equals(val, test.ParameterValue) Then
									remove = True
								End If
						End Select
					End If
					If remove Then
						Me.Remove(item)
						' Stops at the first failed clause because the item is already gone and
						' must not be tested or removed again.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the ME_GrupoDocencia table.
	''' </summary>
	<Serializable()> _
	Public Class Me_GrupoDocencium
		Inherits ActiveRecord(Of Me_GrupoDocencium)
#Region ".ctors and Default Settings"

		''' <summary>
		''' Blank record: applies the schema defaults and marks it new, so Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Skips SetDefaults, forces database defaults only when asked, and still marks the record
		''' new.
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
		''' Loads the row with this primary key and does not mark it new, so a later Save updates
		''' that row.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the row matched by the given column value rather than by the key.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema and Query Accessor   "

		''' <summary>
		''' Builds the schema lazily, so shared callers such as CreateQuery work before any instance
		''' exists.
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
			' This guard means the schema is built and registered only once per type.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("ME_GrupoDocencia", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPkGrupoDocencia As New TableSchema.TableColumn(schema)
				colvarPkGrupoDocencia.ColumnName = "PK_GrupoDocencia"
				colvarPkGrupoDocencia.DataType = DbType.Int32
				colvarPkGrupoDocencia.MaxLength = 0
				' Auto-numbered key, so Insert never sets it and the database assigns it.
				colvarPkGrupoDocencia.AutoIncrement = True
				colvarPkGrupoDocencia.IsNullable = False
				colvarPkGrupoDocencia.IsPrimaryKey = True
				colvarPkGrupoDocencia.IsForeignKey = False
				colvarPkGrupoDocencia.IsReadOnly = False
				' Columns are added in this order, and the Typed Columns region relies on it: key
				' at index 0, CodGrup at 1, GrupoDocencia at 2.
				schema.Columns.Add(colvarPkGrupoDocencia)

				Dim colvarCodGrup As New TableSchema.TableColumn(schema)
				colvarCodGrup.ColumnName = "CodGrup"
				colvarCodGrup.DataType = DbType.AnsiString
				colvarCodGrup.MaxLength = 255
				colvarCodGrup.AutoIncrement = False
				colvarCodGrup.IsNullable = True
				colvarCodGrup.IsPrimaryKey = False
				colvarCodGrup.IsForeignKey = False
				colvarCodGrup.IsReadOnly = False
				schema.Columns.Add(colvarCodGrup)

				Dim colvarGrupoDocencia As New TableSchema.TableColumn(schema)
				colvarGrupoDocencia.ColumnName = "GrupoDocencia"
				colvarGrupoDocencia.DataType = DbType.AnsiString
				colvarGrupoDocencia.MaxLength = 255
				colvarGrupoDocencia.AutoIncrement = False
				colvarGrupoDocencia.IsNullable = True
				colvarGrupoDocencia.IsPrimaryKey = False
				colvarGrupoDocencia.IsForeignKey = False
				colvarGrupoDocencia.IsReadOnly = False
				schema.Columns.Add(colvarGrupoDocencia)

				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_GrupoDocencia", schema)
			End If
		End Sub

		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		<XmlAttribute("Pk_GrupoDocencia")> _
		Public Property Pk_GrupoDocencia() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_GrupoDocencia)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_GrupoDocencia, value)
			End Set
		End Property

		<XmlAttribute("CodGrup")> _
		Public Property CodGrup() As String
			Get
				Return GetColumnValue(Of String)(Columns.CodGrup)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CodGrup, value)
			End Set
		End Property

		<XmlAttribute("GrupoDocencia")> _
		Public Property GrupoDocencia() As String
			Get
				Return GetColumnValue(Of String)(Columns.GrupoDocencia)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.GrupoDocencia, value)
			End Set
		End Property


#End Region

#Region "Shared Insert Methods"

		''' <summary>
		''' Uses the default constructor, so the record is marked new and Save inserts a row with a
		''' database-assigned key. The save is stamped with the web user's name when a request
		''' context exists, otherwise with the thread principal's name.
		''' </summary>
		Public Shared Sub Insert(ByVal varCodGrup As String, ByVal varGrupoDocencia As String)
			Dim item As New Me_GrupoDocencium()

			item.CodGrup = varCodGrup
			item.GrupoDocencia = varGrupoDocencia

			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

#Region "Shared Update Methods"

		Public Shared Sub Update(ByVal varPk_GrupoDocencia As Integer, ByVal varCodGrup As String, ByVal varGrupoDocencia As String)
			Dim item As New Me_GrupoDocencium()

			item.Pk_GrupoDocencia = varPk_GrupoDocencia
			item.CodGrup = varCodGrup
			item.GrupoDocencia = varGrupoDocencia

			' Clearing IsNew makes Save update the row with the given key instead of inserting
			' one.
			item.IsNew = False

			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

#Region "Typed Columns"

		Public Shared ReadOnly Property Pk_GrupoDocenciaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property CodGrupColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property GrupoDocenciaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that the properties use as keys. The field x is there
		''' because a VB structure must declare at least one instance member.
		''' </summary>
		Public Structure Columns
			Dim x As Integer

			Public Shared Pk_GrupoDocencia As String = "PK_GrupoDocencia"
			Public Shared CodGrup As String = "CodGrup"
			Public Shared GrupoDocencia As String = "GrupoDocencia"

		End Structure

#End Region

	End Class
End Namespace
