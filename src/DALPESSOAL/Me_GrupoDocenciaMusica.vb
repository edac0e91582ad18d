' Maps the ME_GrupoDocenciaMusica table onto a SubSonic ActiveRecord type and a matching list
' type. The table has an auto-numbered integer key, four nullable text columns, and created,
' modified and deleted audit pairs, each a nullable date plus a user name. As with the other
' record types, constructors and the shared Schema property go through SetSQLProps, which builds
' and registers the schema once, and the typed column accessors depend on the order in which
' columns are added there. Each nullable date is exposed twice: as a DateTime property that
' reports null as 1 January 1900, and as a HasValue flag that reads or sets the null state. The
' shared Insert and Update helpers copy every column, dates included, onto a fresh instance and
' save it under the current user's name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the Me_GrupoDocenciaMusica class.
	''' </summary>
	<Serializable()> _
	Partial Public Class Me_GrupoDocenciaMusicaCollection
		Inherits ActiveList(Of Me_GrupoDocenciaMusica, Me_GrupoDocenciaMusicaCollection)
		''' <summary>
		''' Checks the loaded items against this list's where clauses and returns the same list
		''' instance rather than a copy. Items are visited from last to first, and each clause's
		''' column name is resolved to a public instance property by reflection.
		''' </summary>
		Public Function Filter() As Me_GrupoDocenciaMusicaCollection
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_GrupoDocenciaMusica = Me(i)
				For Each test As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					' The lookup ignores case, so a clause on the column name
					' "PK_GrupoDocenciaMusica" resolves to the Pk_GrupoDocenciaMusica property.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case test.Comparison
							Case SubSonic.Comparison.Equals
						End Select
					End If
					' An item is dropped at most once, because the clause loop exits as soon as
					' the item leaves the list.
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the ME_GrupoDocenciaMusica table.
	''' </summary>
	<Serializable()> _
	Public Class Me_GrupoDocenciaMusica
		Inherits ActiveRecord(Of Me_GrupoDocenciaMusica)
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
		''' Builds the schema lazily, so shared members such as CreateQuery and the typed column
		''' accessors work before any instance exists.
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
			' This guard means the schema is built and registered with the provider only once per
			' type.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("ME_GrupoDocenciaMusica", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarPkGrupoDocenciaMusica As New TableSchema.TableColumn(schema)
				colvarPkGrupoDocenciaMusica.ColumnName = "PK_GrupoDocenciaMusica"
				colvarPkGrupoDocenciaMusica.DataType = DbType.Int32
				colvarPkGrupoDocenciaMusica.MaxLength = 0
				' Auto-numbered key, so Insert never sets it and the database assigns the value.
				colvarPkGrupoDocenciaMusica.AutoIncrement = True
				colvarPkGrupoDocenciaMusica.IsNullable = False
				colvarPkGrupoDocenciaMusica.IsPrimaryKey = True
				colvarPkGrupoDocenciaMusica.IsForeignKey = False
				colvarPkGrupoDocenciaMusica.IsReadOnly = False
				' Columns are added in a fixed order that the Typed Columns region indexes into:
				' key at 0, then CodGrupo, Sigla, SubGrupoMusica and GrupoMusica at 1 to 4, and
				' the audit columns at 5 to 10.
				schema.Columns.Add(colvarPkGrupoDocenciaMusica)

				Dim colvarCodGrupo As New TableSchema.TableColumn(schema)
				colvarCodGrupo.ColumnName = "CodGrupo"
				colvarCodGrupo.DataType = DbType.AnsiString
				' Length limits are 50 for CodGrupo and Sigla, 255 for the two group-name columns,
				' and 250 for each user-name audit column.
				colvarCodGrupo.MaxLength = 50
				colvarCodGrupo.AutoIncrement = False
				colvarCodGrupo.IsNullable = True
				colvarCodGrupo.IsPrimaryKey = False
				colvarCodGrupo.IsForeignKey = False
				colvarCodGrupo.IsReadOnly = False
				schema.Columns.Add(colvarCodGrupo)

				Dim colvarSigla As New TableSchema.TableColumn(schema)
				colvarSigla.ColumnName = "Sigla"
				colvarSigla.DataType = DbType.AnsiString
				colvarSigla.MaxLength = 50
				colvarSigla.AutoIncrement = False
				colvarSigla.IsNullable = True
				colvarSigla.IsPrimaryKey = False
				colvarSigla.IsForeignKey = False
				colvarSigla.IsReadOnly = False
				schema.Columns.Add(colvarSigla)

				Dim colvarSubGrupoMusica As New TableSchema.TableColumn(schema)
				colvarSubGrupoMusica.ColumnName = "SubGrupoMusica"
				colvarSubGrupoMusica.DataType = DbType.AnsiString
				colvarSubGrupoMusica.MaxLength = 255
				colvarSubGrupoMusica.AutoIncrement = False
				colvarSubGrupoMusica.IsNullable = True
				colvarSubGrupoMusica.IsPrimaryKey = False
				colvarSubGrupoMusica.IsForeignKey = False
				colvarSubGrupoMusica.IsReadOnly = False
				schema.Columns.Add(colvarSubGrupoMusica)

				Dim colvarGrupoMusica As New TableSchema.TableColumn(schema)
				colvarGrupoMusica.ColumnName = "GrupoMusica"
				colvarGrupoMusica.DataType = DbType.AnsiString
				colvarGrupoMusica.MaxLength = 255
				colvarGrupoMusica.AutoIncrement = False
				colvarGrupoMusica.IsNullable = True
				colvarGrupoMusica.IsPrimaryKey = False
				colvarGrupoMusica.IsForeignKey = False
				colvarGrupoMusica.IsReadOnly = False
				schema.Columns.Add(colvarGrupoMusica)

				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' All three audit dates are nullable in the schema, which is why each one gets a
				' DateTime property and a HasValue flag.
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
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schema.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schema.Columns.Add(colvarDeletedBy)

				' Assigned before registration so that the Schema property returns this table from
				' now on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_GrupoDocenciaMusica", schema)
			End If
		End Sub

		''' <summary>
		''' Starts a query over this table, building the schema first through Schema if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		<XmlAttribute("Pk_GrupoDocenciaMusica")> _
		Public Property Pk_GrupoDocenciaMusica() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_GrupoDocenciaMusica)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_GrupoDocenciaMusica, value)
			End Set
		End Property

		<XmlAttribute("CodGrupo")> _
		Public Property CodGrupo() As String
			Get
				Return GetColumnValue(Of String)(Columns.CodGrupo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CodGrupo, value)
			End Set
		End Property

		<XmlAttribute("Sigla")> _
		Public Property Sigla() As String
			Get
				Return GetColumnValue(Of String)(Columns.Sigla)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Sigla, value)
			End Set
		End Property

		<XmlAttribute("SubGrupoMusica")> _
		Public Property SubGrupoMusica() As String
			Get
				Return GetColumnValue(Of String)(Columns.SubGrupoMusica)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SubGrupoMusica, value)
			End Set
		End Property

		<XmlAttribute("GrupoMusica")> _
		Public Property GrupoMusica() As String
			Get
				Return GetColumnValue(Of String)(Columns.GrupoMusica)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.GrupoMusica, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null is read as 1 January 1900, so a stored 1900-01-01 and a null look the
				' same here; CreatedOnHasValue tells them apart.
				Dim Col As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not Col.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return Col.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				' Always stores a real date; clearing the column to null goes through
				' CreatedOnHasValue.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		''' <summary>
		''' Kept out of XML, so serialized output carries only the CreatedOn attribute, where a null
		''' shows as the 1900 date.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to null. True fills in 1900-01-01 only when the column
				' is null, leaving an existing date untouched. Example: with CreatedOn null,
				' setting True stores 1900-01-01; setting True again changes nothing; setting
				' False returns it to null.
				Dim Col As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not Col.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Same null handling as CreatedOn: a null reads as 1 January 1900.
				Dim Col As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not Col.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return Col.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		''' <summary>
		''' Reads and sets the null state of ModifiedOn with the same rules as CreatedOnHasValue.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim Col As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not Col.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				' Same null handling as CreatedOn: a null reads as 1 January 1900.
				Dim Col As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not Col.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return Col.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		''' <summary>
		''' Reads and sets the null state of DeletedOn with the same rules as CreatedOnHasValue.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim Col As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not Col.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property


#End Region

#Region "Shared Insert Methods"

		''' <summary>
		''' Every date parameter is a non-nullable DateTime, so all three dates are stored with a
		''' value. To keep one null, build an instance, clear its HasValue flag and save it
		''' directly. The default constructor marks the record new, so this always inserts.
		''' </summary>
		Public Shared Sub Insert(ByVal varCodGrupo As String, ByVal varSigla As String, ByVal varSubGrupoMusica As String, ByVal varGrupoMusica As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim item As New Me_GrupoDocenciaMusica()

			item.CodGrupo = varCodGrupo
			item.Sigla = varSigla
			item.SubGrupoMusica = varSubGrupoMusica
			item.GrupoMusica = varGrupoMusica
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy

			' Stamps the save with the web user's name inside a request, otherwise with the thread
			' principal's name.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

#Region "Shared Update Methods"

		''' <summary>
		''' Overwrites every column of the row with the given key, including all three dates, which
		''' cannot be set to null through this helper.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_GrupoDocenciaMusica As Integer, ByVal varCodGrupo As String, ByVal varSigla As String, ByVal varSubGrupoMusica As String, ByVal varGrupoMusica As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim item As New Me_GrupoDocenciaMusica()

			item.Pk_GrupoDocenciaMusica = varPk_GrupoDocenciaMusica
			item.CodGrupo = varCodGrupo
			item.Sigla = varSigla
			item.SubGrupoMusica = varSubGrupoMusica
			item.GrupoMusica = varGrupoMusica
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy

			' Clearing IsNew makes Save issue an update for varPk_GrupoDocenciaMusica instead of
			' inserting a new row.
			item.IsNew = False

			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

#Region "Typed Columns"

		''' <summary>
		''' Indexes 0 to 10 follow the order of the Add calls in GetTableSchema; reordering those
		''' calls would make these accessors return the wrong columns.
		''' </summary>
		Public Shared ReadOnly Property Pk_GrupoDocenciaMusicaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property CodGrupoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property SubGrupoMusicaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property GrupoMusicaColumn() As TableSchema.TableColumn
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

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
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

			Public Shared Pk_GrupoDocenciaMusica As String = "PK_GrupoDocenciaMusica"
			Public Shared CodGrupo As String = "CodGrupo"
			Public Shared Sigla As String = "Sigla"
			Public Shared SubGrupoMusica As String = "SubGrupoMusica"
			Public Shared GrupoMusica As String = "GrupoMusica"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"

		End Structure

#End Region

	End Class
End Namespace
