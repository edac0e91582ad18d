' Maps the TabFeriados table of the SubSonicProviderGalmelioPessoal data provider onto an
' ActiveRecord class, and adds a typed list class that can prune its loaded items in memory.
' TabFeriado builds its table schema once, lazily, on the first constructor call or Schema read,
' and registers it with the provider. After that, every property reads and writes columns through
' GetColumnValue and SetColumnValue, keyed by the names in the Columns structure. Each nullable
' column is exposed twice: a value property that turns a database null into a fixed placeholder,
' and a HasValue property that reports or forces the null state. The shared Insert and Update
' routines build a fresh record from flat arguments and save it under the current user's name.
Imports System
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports LorroTix.DALPESSOAL
Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the TaxasSegurancaSocial class.
	''' </summary>
	<Serializable()> _
	Public Class TaxasSegurancaSocialCollection
		Inherits ActiveList(Of TaxasSegurancaSocial, TaxasSegurancaSocialCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Prunes the already-loaded items in place against the where conditions held in the
		''' inherited wheres list, without querying the database. An item survives only if it
		''' matches every Equals condition. For example, with one condition AnoCivil Equals 2020, an
		''' item whose property reads 2019 is removed and one reading 2020 stays.
		''' </summary>
		Public Function Filter() As TaxasSegurancaSocialCollection
			' Walks from the last index down to zero so that removing an item does not shift the
			' positions of the items still to be visited; a forward loop would skip the element
			' after each removal.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TaxasSegurancaSocial = Me(i)
				For Each wh As Where In wheres
					Dim found As Boolean = False
					' The condition's column name is resolved to a public instance property by
					' reflection, ignoring case, so "anocivil" finds a property named AnoCivil.
					Dim colValue As PropertyInfo = item.[GetType]().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If colValue.CanRead Then
						Dim val As Object = colValue.GetValue(item, Nothing)
						' Only Equals comparisons are evaluated; a condition with any other
						' comparison leaves found False and never removes an item.
						Select Case wh.Comparison
							Case Comparison.Equals
								' Object.Equals compares the boxed values, so the property value
								' and the parameter must have the same type and value to count as
								' a match. A Short 5 against an Integer 5 counts as a mismatch and
								' removes the item.
								If Not Object.Equals(val, wh.ParameterValue) Then
									found = True
								End If
						End Select
					End If
					If found Then
						' Once one condition fails, the item is removed and the remaining
						' conditions are skipped, because the item is already gone and must not be
						' removed twice.
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' Returns the same list instance it modified, so calls can be chained, but the
			' caller's original collection is changed as well.
			Return Me
		End Function
	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the TabFeriados table.
	''' </summary>
	<Serializable()> _
	Public Class TabFeriado
		Inherits ActiveRecord(Of TabFeriado)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Ensures the shared schema exists, applies the schema's default column values, then flags
		''' the record as new so that Save inserts rather than updates.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so
		''' columns start unset rather than defaulted; either way the record is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Builds a record with defaults and then loads the row whose primary key equals keyID,
		''' overwriting those defaults with the stored values.
		''' </summary>
		Public Sub New(keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Same as the key constructor, but loads by an arbitrary column; columnName should be one
		''' of the strings in the Columns structure.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Shared entry point that every constructor calls first, so the schema is guaranteed to be
		''' built before any column is read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		#End Region

		#Region "Schema and Query Accessor"
			''' <summary>
			''' Lazily builds the schema on first access, so shared helpers such as CreateQuery and
			''' the typed column properties work even before any instance has been constructed.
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
		''' Runs its body only while the base class reports the schema as uninitialized, so the
		''' table definition is built and registered at most once per run unless that flag is reset.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("TabFeriados", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				Dim colvarPkTabFeriado As New TableSchema.TableColumn(schemaTable)
				colvarPkTabFeriado.ColumnName = "PK_TabFeriado"
				colvarPkTabFeriado.DataType = DbType.Int32
				colvarPkTabFeriado.MaxLength = 0
				' Marked auto-increment, so the database assigns the key on insert, and a key set
				' on a new record is not what ends up stored.
				colvarPkTabFeriado.AutoIncrement = True
				colvarPkTabFeriado.IsNullable = False
				colvarPkTabFeriado.IsPrimaryKey = True
				colvarPkTabFeriado.IsForeignKey = False
				colvarPkTabFeriado.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkTabFeriado)

				Dim colvarDataFeriado As New TableSchema.TableColumn(schemaTable)
				colvarDataFeriado.ColumnName = "DataFeriado"
				colvarDataFeriado.DataType = DbType.DateTime
				colvarDataFeriado.MaxLength = 0
				colvarDataFeriado.AutoIncrement = False
				colvarDataFeriado.IsNullable = True
				colvarDataFeriado.IsPrimaryKey = False
				colvarDataFeriado.IsForeignKey = False
				colvarDataFeriado.IsReadOnly = False
				schemaTable.Columns.Add(colvarDataFeriado)

				' Unicode string capped at 50 characters, whereas CreatedBy and ModifiedBy below
				' are non-Unicode AnsiString capped at 100.
				Dim colvarDescricao As New TableSchema.TableColumn(schemaTable)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.String
				colvarDescricao.MaxLength = 50
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescricao)

				Dim colvarAnulaSab As New TableSchema.TableColumn(schemaTable)
				colvarAnulaSab.ColumnName = "AnulaSab"
				colvarAnulaSab.DataType = DbType.Boolean
				colvarAnulaSab.MaxLength = 0
				colvarAnulaSab.AutoIncrement = False
				colvarAnulaSab.IsNullable = True
				colvarAnulaSab.IsPrimaryKey = False
				colvarAnulaSab.IsForeignKey = False
				colvarAnulaSab.IsReadOnly = False
				schemaTable.Columns.Add(colvarAnulaSab)

				Dim colvarAnulaDom As New TableSchema.TableColumn(schemaTable)
				colvarAnulaDom.ColumnName = "AnulaDom"
				colvarAnulaDom.DataType = DbType.Boolean
				colvarAnulaDom.MaxLength = 0
				colvarAnulaDom.AutoIncrement = False
				colvarAnulaDom.IsNullable = True
				colvarAnulaDom.IsPrimaryKey = False
				colvarAnulaDom.IsForeignKey = False
				colvarAnulaDom.IsReadOnly = False
				schemaTable.Columns.Add(colvarAnulaDom)

				' Stored as a 16-bit integer, which is why the AnoCivil property is typed as Short
				' and its null placeholder is CShort(0).
				Dim colvarAnoCivil As New TableSchema.TableColumn(schemaTable)
				colvarAnoCivil.ColumnName = "AnoCivil"
				colvarAnoCivil.DataType = DbType.Int16
				colvarAnoCivil.MaxLength = 0
				colvarAnoCivil.AutoIncrement = False
				colvarAnoCivil.IsNullable = True
				colvarAnoCivil.IsPrimaryKey = False
				colvarAnoCivil.IsForeignKey = False
				colvarAnoCivil.IsReadOnly = False
				schemaTable.Columns.Add(colvarAnoCivil)

				Dim colvarFeriadoNacional As New TableSchema.TableColumn(schemaTable)
				colvarFeriadoNacional.ColumnName = "FeriadoNacional"
				colvarFeriadoNacional.DataType = DbType.Boolean
				colvarFeriadoNacional.MaxLength = 0
				colvarFeriadoNacional.AutoIncrement = False
				colvarFeriadoNacional.IsNullable = True
				colvarFeriadoNacional.IsPrimaryKey = False
				colvarFeriadoNacional.IsForeignKey = False
				colvarFeriadoNacional.IsReadOnly = False
				schemaTable.Columns.Add(colvarFeriadoNacional)

				Dim colvarFeriadoMunicipal As New TableSchema.TableColumn(schemaTable)
				colvarFeriadoMunicipal.ColumnName = "FeriadoMunicipal"
				colvarFeriadoMunicipal.DataType = DbType.Boolean
				colvarFeriadoMunicipal.MaxLength = 0
				colvarFeriadoMunicipal.AutoIncrement = False
				colvarFeriadoMunicipal.IsNullable = True
				colvarFeriadoMunicipal.IsPrimaryKey = False
				colvarFeriadoMunicipal.IsForeignKey = False
				colvarFeriadoMunicipal.IsReadOnly = False
				schemaTable.Columns.Add(colvarFeriadoMunicipal)

				Dim colvarFeriadoFixo As New TableSchema.TableColumn(schemaTable)
				colvarFeriadoFixo.ColumnName = "FeriadoFixo"
				colvarFeriadoFixo.DataType = DbType.Boolean
				colvarFeriadoFixo.MaxLength = 0
				colvarFeriadoFixo.AutoIncrement = False
				colvarFeriadoFixo.IsNullable = True
				colvarFeriadoFixo.IsPrimaryKey = False
				colvarFeriadoFixo.IsForeignKey = False
				colvarFeriadoFixo.IsReadOnly = False
				schemaTable.Columns.Add(colvarFeriadoFixo)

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
				colvarCreatedBy.MaxLength = 100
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
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

				' BaseSchema is assigned before registration, so the Schema property sees a
				' non-null value from here on.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("TabFeriados",schemaTable)
			End If
		End Sub
		#End Region

		#Region "Querying"
		''' <summary>
		''' Reading Schema here triggers the lazy build if needed, so a query can be created without
		''' constructing a record first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region

		#Region "Props"

		<XmlAttribute("Pk_TabFeriado")> _
		Public Property [Pk_TabFeriado] As Integer
			Get
				' The primary key column is not nullable, so it is read as a plain Integer with no
				' HasValue companion.
				Return GetColumnValue(Of Integer)(Columns.Pk_TabFeriado)
			End Get
			Set
				SetColumnValue(Columns.Pk_TabFeriado, Value)
			End Set
		End Property

		<XmlAttribute("DataFeriado")> _
		Public Property [DataFeriado] As DateTime
			Get
				' A null date is reported as 1 January 1900 rather than as an error. A stored null
				' and a real 1900-01-01 value look the same here, and only DataFeriadoHasValue
				' tells them apart.
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFeriado)
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.DataFeriado, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [DataFeriadoHasValue] As Boolean
			Get
				' True only when the column holds a non-null date; the placeholder returned by
				' DataFeriado does not count as a value.
				If GetColumnValue(Of DateTime?)(Columns.DataFeriado).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Setting False clears the column to null. Setting True fills in the 1900-01-01
				' placeholder only when the column is currently null, and leaves an existing date
				' untouched.
				Dim hashValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFeriado)
				If Not Value Then
					SetColumnValue(Columns.DataFeriado, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.DataFeriado, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("Descricao")> _
		Public Property [Descricao] As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set
				SetColumnValue(Columns.Descricao, Value)
			End Set
		End Property

		<XmlAttribute("AnulaSab")> _
		Public Property [AnulaSab] As Boolean
			Get
				' A null flag reads as False, so callers cannot tell a stored False from a missing
				' value without AnulaSabHasValue.
				Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.AnulaSab)
				Return If(result.HasValue, result.Value, False)
			End Get
			Set
				SetColumnValue(Columns.AnulaSab, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [AnulaSabHasValue] As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.AnulaSab).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column. True when the column is null stores False, so the column
				' gains a value without changing what AnulaSab reads.
				Dim hashValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.AnulaSab)
				If Not Value Then
					SetColumnValue(Columns.AnulaSab, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.AnulaSab, False)
				End If
			End Set
		End Property

		<XmlAttribute("AnulaDom")> _
		Public Property [AnulaDom] As Boolean
			Get
				' Same null handling as AnulaSab: a database null reads as False.
				Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.AnulaDom)
				Return If(result.HasValue, result.Value, False)
			End Get
			Set
				SetColumnValue(Columns.AnulaDom, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [AnulaDomHasValue] As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.AnulaDom).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column, and True on a null column stores False; an existing
				' value is kept.
				Dim hashValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.AnulaDom)
				If Not Value Then
					SetColumnValue(Columns.AnulaDom, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.AnulaDom, False)
				End If
			End Set
		End Property

		<XmlAttribute("AnoCivil")> _
		Public Property [AnoCivil] As Short
			Get
				' A null year reads as 0, which is never a real civil year, so 0 can signal
				' absence here, but AnoCivilHasValue is the exact test.
				Dim result As Short? = GetColumnValue(Of Short?)(Columns.AnoCivil)
				Return If(result.HasValue, result.Value, CShort(0))
			End Get
			Set
				SetColumnValue(Columns.AnoCivil, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [AnoCivilHasValue] As Boolean
			Get
				If GetColumnValue(Of Short?)(Columns.AnoCivil).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column. True on a null column stores 0, matching the placeholder
				' that the AnoCivil getter returns.
				Dim hashValue As Short? = GetColumnValue(Of Short?)(Columns.AnoCivil)
				If Not Value Then
					SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.AnoCivil, 0)
				End If
			End Set
		End Property

		<XmlAttribute("FeriadoNacional")> _
		Public Property [FeriadoNacional] As Boolean
			Get
				' A null flag reads as False.
				Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.FeriadoNacional)
				Return If(result.HasValue, result.Value, False)
			End Get
			Set
				SetColumnValue(Columns.FeriadoNacional, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [FeriadoNacionalHasValue] As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.FeriadoNacional).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column, and True on a null column stores False; an existing
				' value is left alone.
				Dim hashValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.FeriadoNacional)
				If Not Value Then
					SetColumnValue(Columns.FeriadoNacional, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.FeriadoNacional, False)
				End If
			End Set
		End Property

		<XmlAttribute("FeriadoMunicipal")> _
		Public Property [FeriadoMunicipal] As Boolean
			Get
				' A null flag reads as False.
				Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.FeriadoMunicipal)
				Return If(result.HasValue, result.Value, False)
			End Get
			Set
				SetColumnValue(Columns.FeriadoMunicipal, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [FeriadoMunicipalHasValue] As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.FeriadoMunicipal).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column, and True on a null column stores False.
				Dim hashValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.FeriadoMunicipal)
				If Not Value Then
					SetColumnValue(Columns.FeriadoMunicipal, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.FeriadoMunicipal, False)
				End If
			End Set
		End Property

		<XmlAttribute("FeriadoFixo")> _
		Public Property [FeriadoFixo] As Boolean
			Get
				' A null flag reads as False.
				Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.FeriadoFixo)
				Return If(result.HasValue, result.Value, False)
			End Get
			Set
				SetColumnValue(Columns.FeriadoFixo, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [FeriadoFixoHasValue] As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.FeriadoFixo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column, and True on a null column stores False.
				Dim hashValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.FeriadoFixo)
				If Not Value Then
					SetColumnValue(Columns.FeriadoFixo, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.FeriadoFixo, False)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property [CreatedOn] As DateTime
			Get
				' A null timestamp reads as 1 January 1900, the same placeholder DataFeriado uses.
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [CreatedOnHasValue] As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column, and True on a null column stores the 1900-01-01
				' placeholder.
				Dim hashValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not Value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property [CreatedBy] As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property [ModifiedOn] As DateTime
			Get
				' A null timestamp reads as 1 January 1900.
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property [ModifiedOnHasValue] As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False nulls the column, and True on a null column stores the 1900-01-01
				' placeholder.
				Dim hashValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not Value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf Value And Not hashValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property [ModifiedBy] As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property

		#End Region

		#Region "ObjectDataSource support"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varDataFeriado As DateTime, varDescricao As String, varAnulaSab As Boolean, varAnulaDom As Boolean, varAnoCivil As Short, varFeriadoNacional As Boolean, varFeriadoMunicipal As Boolean, varFeriadoFixo As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
			' Every nullable column receives a concrete value through its typed property, so a row
			' written here never stores null in those columns. Passing False or 0 stores that
			' value, not a null.
			Dim item As New TabFeriado()
			item.DataFeriado = varDataFeriado
			item.Descricao = varDescricao
			item.AnulaSab = varAnulaSab
			item.AnulaDom = varAnulaDom
			item.AnoCivil = varAnoCivil
			item.FeriadoNacional = varFeriadoNacional
			item.FeriadoMunicipal = varFeriadoMunicipal
			item.FeriadoFixo = varFeriadoFixo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy

			' Under ASP.NET the web request's user name is passed to Save. Outside a web request,
			' such as in a service or a test, the current thread principal's name is used instead.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_TabFeriado As Integer, varDataFeriado As DateTime, varDescricao As String, varAnulaSab As Boolean, varAnulaDom As Boolean, varAnoCivil As Short, varFeriadoNacional As Boolean, varFeriadoMunicipal As Boolean, varFeriadoFixo As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
			' Builds a detached record instead of loading the stored row, so every column,
			' including CreatedOn and CreatedBy, is overwritten with the arguments given.
			Dim item As New TabFeriado()
			item.Pk_TabFeriado = varPk_TabFeriado
			item.DataFeriado = varDataFeriado
			item.Descricao = varDescricao
			item.AnulaSab = varAnulaSab
			item.AnulaDom = varAnulaDom
			item.AnoCivil = varAnoCivil
			item.FeriadoNacional = varFeriadoNacional
			item.FeriadoMunicipal = varFeriadoMunicipal
			item.FeriadoFixo = varFeriadoFixo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' The constructor marked the record as new, so this flag must be cleared for Save to
			' update the row with key varPk_TabFeriado instead of inserting a new one.
			item.IsNew = False

			' The user name passed to Save is chosen the same way as in Insert: the web user when
			' a request is active, otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		#End Region

		#Region "Typed Columns"

		Public Shared ReadOnly Property Pk_TabFeriadoColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the first column added in GetTableSchema; each of these accessors
				' depends on that insertion order.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property DataFeriadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property AnulaSabColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property AnulaDomColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property FeriadoNacionalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property FeriadoMunicipalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property FeriadoFixoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				' Index 12 is the last column added, ModifiedBy; a column added to the schema must
				' get its own index here, and every index after an insertion point must move.
				Return Schema.Columns(12)
			End Get
		End Property

		#End Region

		#Region "Columns Struct"
		''' <summary>
		''' These names are the keys passed to GetColumnValue and SetColumnValue and must match the
		''' ColumnName values in GetTableSchema exactly; Pk_TabFeriado maps to "PK_TabFeriado".
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure must declare at least one instance member, and this field
			''' satisfies that rule while every other member is shared.
			''' </summary>
			Public x As Integer
			Public Shared Pk_TabFeriado As String = "PK_TabFeriado"
			Public Shared DataFeriado As String = "DataFeriado"
			Public Shared Descricao As String = "Descricao"
			Public Shared AnulaSab As String = "AnulaSab"
			Public Shared AnulaDom As String = "AnulaDom"
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared FeriadoNacional As String = "FeriadoNacional"
			Public Shared FeriadoMunicipal As String = "FeriadoMunicipal"
			Public Shared FeriadoFixo As String = "FeriadoFixo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure
		#End Region
	End Class
End Namespace
