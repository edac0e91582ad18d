' Maps the dbo.F_FolhaCofreEntrada table to an ActiveRecord entity, with a list type whose Filter
' trims loaded items in memory. Every constructor first calls SetSQLProps, which builds the table
' schema once, stores it as BaseSchema and registers it with the SubSonicProviderGallerex
' provider. The typed properties, the Columns names and the positional column accessors all depend
' on that schema. Nullable columns appear as plain values, with 0 or 1900-01-01 standing in for
' NULL, and each has a HasValue flag that reads or sets the NULL state. The shared Insert and
' Update helpers fill every column and save under the current web or thread user name.
Option Strict Off

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Reflection


Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the FolhaCofreEntrada class.
	''' </summary>
	<Serializable()> _
	Public Class FolhaCofreEntradaCollection
		Inherits ActiveList(Of FolhaCofreEntrada, FolhaCofreEntradaCollection)

		Public Sub New()
		End Sub
		''' <summary>
		''' Removes, in place, every item whose property differs from an Equals condition in wheres,
		''' and returns the same list; conditions of any other comparison kind never remove
		''' anything. Nullable properties read 0 for NULL, so a condition Fk_Sector = 0 keeps rows
		''' whose sector is NULL as well as rows holding 0.
		''' </summary>
		Public Function Filter() As FolhaCofreEntradaCollection
			' Walks from the last index down, so that removing an item does not shift the
			' positions still to be visited.
			For index As Integer = Me.Count - 1 To 0 Step -1
				Dim item As FolhaCofreEntrada = Me(index)

				For Each col As SubSonic.Where In Me.wheres
					Dim isRemovable As Boolean = False
					' The lookup is by property name and ignores case, so a condition may use
					' the property's spelling (Fk_Sector) or the column's (FK_Sector).
					Dim prop As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

					If prop.CanRead Then
						Dim val As Object = prop.GetValue(item, Nothing)
						Select Case col.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals takes the boxed type into account, so an Integer
								' property value of 5 tested against a Long parameter of 5 counts
								' as different, and the item is removed.
								If Not Object.Equals(val, col.ParameterValue) Then
									isRemovable = True
								End If
						End Select
					End If

					If isRemovable Then
						Me.Remove(item)
						' One failed condition is enough, and the item is already gone, so the
						' remaining conditions are skipped.
						Exit For
					End If


				Next
			Next
			Return Me
		End Function


	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the F_FolhaCofreEntrada table.
	''' </summary>
	<Serializable()> _
	Public Class FolhaCofreEntrada
		Inherits ActiveRecord(Of FolhaCofreEntrada)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates a fresh unsaved record: the schema is ensured, column defaults are applied, and
		''' the record is then marked new so that Save inserts it.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one does not run SetDefaults; ForceDefaults
		''' runs only when useDatabaseDefaults is True.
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
		''' Loads the row whose primary key is keyID; the schema and defaults are set up before the
		''' load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by matching columnName against columnValue, so columnName is a database column
		''' name such as those held in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Every constructor and the Schema property go through here, and GetTableSchema decides
		''' whether anything needs to be built.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		  GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Builds the schema on demand when it is requested before any instance exists, for example
		''' from CreateQuery or the typed column accessors.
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
		  ' Skips the build when the base class reports the schema as already initialized, so
		  ' repeated constructor calls do not rebuild or re-register it.
		  If Not IsSchemaInitialized Then
			 'Schema declaration
			 Dim schemaTable As TableSchema.Table = New TableSchema.Table("F_FolhaCofreEntrada", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			 schemaTable.Columns = New TableSchema.TableColumnCollection()
			 schemaTable.SchemaName = "dbo"
			 'columns

			 Dim colvarPkFolhaCofreEntrada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 ' Columns must be added in this order, because the typed column accessors below fetch
			 ' them by index 0 through 9; inserting or reordering a column shifts every later
			 ' accessor.
			 colvarPkFolhaCofreEntrada.ColumnName = "PK_FolhaCofreEntrada"
			 colvarPkFolhaCofreEntrada.DataType = DbType.Int32
			 colvarPkFolhaCofreEntrada.MaxLength = 0
			 ' The key is an identity generated by the database, which is why Insert never assigns
			 ' it.
			 colvarPkFolhaCofreEntrada.AutoIncrement = True
			 colvarPkFolhaCofreEntrada.IsNullable = False
			 colvarPkFolhaCofreEntrada.IsPrimaryKey = True
			 colvarPkFolhaCofreEntrada.IsForeignKey = False
			 colvarPkFolhaCofreEntrada.IsReadOnly = False

			 schemaTable.Columns.Add(colvarPkFolhaCofreEntrada)

			 Dim colvarFkFolhaCofreMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarFkFolhaCofreMovimento.ColumnName = "FK_FolhaCofreMovimento"
			 colvarFkFolhaCofreMovimento.DataType = DbType.Int32
			 colvarFkFolhaCofreMovimento.MaxLength = 0
			 colvarFkFolhaCofreMovimento.AutoIncrement = False
			 colvarFkFolhaCofreMovimento.IsNullable = True
			 colvarFkFolhaCofreMovimento.IsPrimaryKey = False
			 colvarFkFolhaCofreMovimento.IsForeignKey = False
			 colvarFkFolhaCofreMovimento.IsReadOnly = False

			 schemaTable.Columns.Add(colvarFkFolhaCofreMovimento)

			 Dim colvarFkSector As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarFkSector.ColumnName = "FK_Sector"
			 colvarFkSector.DataType = DbType.Int32
			 colvarFkSector.MaxLength = 0
			 colvarFkSector.AutoIncrement = False
			 colvarFkSector.IsNullable = True
			 colvarFkSector.IsPrimaryKey = False
			 colvarFkSector.IsForeignKey = False
			 colvarFkSector.IsReadOnly = False

			 schemaTable.Columns.Add(colvarFkSector)

			 Dim colvarNProp As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarNProp.ColumnName = "NProp"
			 colvarNProp.DataType = DbType.Int32
			 colvarNProp.MaxLength = 0
			 colvarNProp.AutoIncrement = False
			 colvarNProp.IsNullable = True
			 colvarNProp.IsPrimaryKey = False
			 colvarNProp.IsForeignKey = False
			 colvarNProp.IsReadOnly = False

			 schemaTable.Columns.Add(colvarNProp)

			 Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarValor.ColumnName = "Valor"
			 colvarValor.DataType = DbType.Double
			 colvarValor.MaxLength = 0
			 colvarValor.AutoIncrement = False
			 colvarValor.IsNullable = True
			 colvarValor.IsPrimaryKey = False
			 colvarValor.IsForeignKey = False
			 colvarValor.IsReadOnly = False

			 schemaTable.Columns.Add(colvarValor)

			 Dim colvarFkTipoMovimentoFolhaCofre As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarFkTipoMovimentoFolhaCofre.ColumnName = "FK_TipoMovimentoFolhaCofre"
			 colvarFkTipoMovimentoFolhaCofre.DataType = DbType.Int32
			 colvarFkTipoMovimentoFolhaCofre.MaxLength = 0
			 colvarFkTipoMovimentoFolhaCofre.AutoIncrement = False
			 colvarFkTipoMovimentoFolhaCofre.IsNullable = True
			 colvarFkTipoMovimentoFolhaCofre.IsPrimaryKey = False
			 colvarFkTipoMovimentoFolhaCofre.IsForeignKey = False
			 colvarFkTipoMovimentoFolhaCofre.IsReadOnly = False

			 schemaTable.Columns.Add(colvarFkTipoMovimentoFolhaCofre)

			 Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarCreatedOn.ColumnName = "CreatedOn"
			 colvarCreatedOn.DataType = DbType.DateTime
			 colvarCreatedOn.MaxLength = 0
			 colvarCreatedOn.AutoIncrement = False
			 colvarCreatedOn.IsNullable = True
			 colvarCreatedOn.IsPrimaryKey = False
			 colvarCreatedOn.IsForeignKey = False
			 colvarCreatedOn.IsReadOnly = False

			 schemaTable.Columns.Add(colvarCreatedOn)

			 Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarCreatedBy.ColumnName = "CreatedBy"
			 ' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
			 ' characters; ModifiedBy below uses the same shape.
			 colvarCreatedBy.DataType = DbType.AnsiString
			 colvarCreatedBy.MaxLength = 50
			 colvarCreatedBy.AutoIncrement = False
			 colvarCreatedBy.IsNullable = True
			 colvarCreatedBy.IsPrimaryKey = False
			 colvarCreatedBy.IsForeignKey = False
			 colvarCreatedBy.IsReadOnly = False

			 schemaTable.Columns.Add(colvarCreatedBy)

			 Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarModifiedOn.ColumnName = "ModifiedOn"
			 colvarModifiedOn.DataType = DbType.DateTime
			 colvarModifiedOn.MaxLength = 0
			 colvarModifiedOn.AutoIncrement = False
			 colvarModifiedOn.IsNullable = True
			 colvarModifiedOn.IsPrimaryKey = False
			 colvarModifiedOn.IsForeignKey = False
			 colvarModifiedOn.IsReadOnly = False

			 schemaTable.Columns.Add(colvarModifiedOn)

			 Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			 colvarModifiedBy.ColumnName = "ModifiedBy"
			 colvarModifiedBy.DataType = DbType.AnsiString
			 colvarModifiedBy.MaxLength = 50
			 colvarModifiedBy.AutoIncrement = False
			 colvarModifiedBy.IsNullable = True
			 colvarModifiedBy.IsPrimaryKey = False
			 colvarModifiedBy.IsForeignKey = False
			 colvarModifiedBy.IsReadOnly = False

			 schemaTable.Columns.Add(colvarModifiedBy)

			 ' Assigned before registration, so the Schema property returns this table from now
			 ' on.
			 BaseSchema = schemaTable
			 'add this schema to the provider
			 'so we can query it later
			 DataService.Providers("SubSonicProviderGallerex").AddSchema("F_FolhaCofreEntrada", schemaTable)
		  End If
		End Sub

		''' <summary>
		''' Starts a query over this table through Schema, so it works even before any instance has
		''' been created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
		  Return New Query(Schema)
		End Function

		#End Region

		#Region "Props"

		''' <summary>
		''' The XML attribute names use the property spelling, not the column spelling, so
		''' serialized output reads Pk_FolhaCofreEntrada rather than PK_FolhaCofreEntrada.
		''' </summary>
		<XmlAttribute("Pk_FolhaCofreEntrada")> _
		Public Property Pk_FolhaCofreEntrada() As Integer
		  Get
			 Return GetColumnValue(Of Integer)(Columns.Pk_FolhaCofreEntrada)
		  End Get
		  Set(ByVal value As Integer)
			 SetColumnValue(Columns.Pk_FolhaCofreEntrada, value)
		  End Set
		End Property

		<XmlAttribute("Fk_FolhaCofreMovimento")> _
		Public Property Fk_FolhaCofreMovimento() As Integer
		  Get
			 Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_FolhaCofreMovimento)
			 ' A NULL column comes back as 0 and cannot be told apart from a stored 0 here; read
			 ' Fk_FolhaCofreMovimentoHasValue to distinguish them.
			 Return If(colvalue.HasValue, colvalue.Value, CType(Nothing, Int32))
		  End Get
		  Set(ByVal value As Integer)
			 SetColumnValue(Columns.Fk_FolhaCofreMovimento, value)
		  End Set
		End Property

		''' <summary>
		''' Excluded from XML, so only the value attribute is written, and the getter's 0 is what a
		''' NULL serializes as.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_FolhaCofreMovimentoHasValue() As Boolean
		  Get
			 Return If(GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_FolhaCofreMovimento).HasValue, True, False)
		  End Get
		  Set(ByVal value As Boolean)
			 Dim x As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_FolhaCofreMovimento)
			 ' Setting False writes NULL; setting True writes 0 only when the column is currently
			 ' NULL, so an existing value such as 42 is kept.
			 If Not value Then
				SetColumnValue(Columns.Fk_FolhaCofreMovimento, Nothing)
			 Else
				If value And (Not x.HasValue) Then
				   SetColumnValue(Columns.Fk_FolhaCofreMovimento, 0)
				End If
			 End If
		  End Set
		End Property

		<XmlAttribute("Fk_Sector")> _
		Public Property Fk_Sector() As Integer
		  Get
			 Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Sector)
			 ' Uses the same NULL-to-0 mapping as Fk_FolhaCofreMovimento; pair it with
			 ' Fk_SectorHasValue.
			 Return If(colvalue.HasValue, colvalue.Value, CType(Nothing, Int32))
		  End Get
		  Set(ByVal value As Integer)
			 SetColumnValue(Columns.Fk_Sector, value)
		  End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_SectorHasValue() As Boolean
		  Get
			 Return If(GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Sector).HasValue, True, False)
		  End Get
		  Set(ByVal value As Boolean)
			 Dim x As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Sector)
			 If Not value Then
				SetColumnValue(Columns.Fk_Sector, Nothing)
			 Else
				If value And (Not x.HasValue) Then
				   SetColumnValue(Columns.Fk_Sector, 0)
				End If
			 End If
		  End Set
		End Property

		<XmlAttribute("NProp")> _
		Public Property NProp() As Integer
		  Get
			 Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.NProp)
			 Return If(colvalue.HasValue, colvalue.Value, CType(Nothing, Int32))
		  End Get
		  Set(ByVal value As Integer)
			 SetColumnValue(Columns.NProp, value)
		  End Set
		End Property

		<XmlIgnore()> _
		Public Property NPropHasValue() As Boolean
		  Get
			 Return If(GetColumnValue(Of System.Nullable(Of Int32))(Columns.NProp).HasValue, True, False)
		  End Get
		  Set(ByVal value As Boolean)
			 Dim x As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.NProp)
			 If Not value Then
				SetColumnValue(Columns.NProp, Nothing)
			 Else
				If value And (Not x.HasValue) Then
				   SetColumnValue(Columns.NProp, 0)
				End If
			 End If
		  End Set
		End Property

		<XmlAttribute("Valor")> _
		Public Property Valor() As Double
		  Get
			 Dim colvalue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
			 ' For this Double column, NULL reads as 0.0.
			 Return If(colvalue.HasValue, colvalue.Value, CType(Nothing, Double))
		  End Get
		  Set(ByVal value As Double)
			 SetColumnValue(Columns.Valor, value)
		  End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
		  Get
			 Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor).HasValue, True, False)
		  End Get
		  Set(ByVal value As Boolean)
			 Dim x As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
			 If Not value Then
				SetColumnValue(Columns.Valor, Nothing)
			 Else
				If value And (Not x.HasValue) Then
				   SetColumnValue(Columns.Valor, 0)
				End If
			 End If
		  End Set
		End Property

		<XmlAttribute("Fk_TipoMovimentoFolhaCofre")> _
		Public Property Fk_TipoMovimentoFolhaCofre() As Integer
		  Get
			 Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TipoMovimentoFolhaCofre)
			 Return If(colvalue.HasValue, colvalue.Value, CType(Nothing, Int32))
		  End Get
		  Set(ByVal value As Integer)
			 SetColumnValue(Columns.Fk_TipoMovimentoFolhaCofre, value)
		  End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_TipoMovimentoFolhaCofreHasValue() As Boolean
		  Get
			 Return If(GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TipoMovimentoFolhaCofre).HasValue, True, False)
		  End Get
		  Set(ByVal value As Boolean)
			 Dim x As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TipoMovimentoFolhaCofre)
			 If Not value Then
				SetColumnValue(Columns.Fk_TipoMovimentoFolhaCofre, Nothing)
			 Else
				If value And (Not x.HasValue) Then
				   SetColumnValue(Columns.Fk_TipoMovimentoFolhaCofre, 0)
				End If
			 End If
		  End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
		  Get
			 Dim colvalue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			 ' NULL dates read as 1900-01-01, and a real stored 1900-01-01 looks the same, so
			 ' check CreatedOnHasValue to tell them apart.
			 Return If(colvalue.HasValue, colvalue.Value, New DateTime(1900, 1, 1))
		  End Get
		  Set(ByVal value As Date)
			 SetColumnValue(Columns.CreatedOn, value)
		  End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
		  Get
			 Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue, True, False)
		  End Get
		  Set(ByVal value As Boolean)
			 Dim x As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			 If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			 Else
				If value And (Not x.HasValue) Then
				   ' Marking the date as present when it is NULL fills in the same 1900-01-01
				   ' placeholder that the getter returns for NULL.
				   SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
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
		Public Property ModifiedOn() As Date
		  Get
			 Dim colvalue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			 ' Uses the same 1900-01-01 placeholder for NULL as CreatedOn; ModifiedOnHasValue
			 ' tells the two cases apart.
			 Return If(colvalue.HasValue, colvalue.Value, New DateTime(1900, 1, 1))
		  End Get
		  Set(ByVal value As Date)
			 SetColumnValue(Columns.ModifiedOn, value)
		  End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
		  Get
			 Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue, True, False)
		  End Get
		  Set(ByVal value As Boolean)
			 Dim x As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			 If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			 Else
				If value And (Not x.HasValue) Then
				   SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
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

		#End Region

		#Region "Methods"

		''' <summary>
		''' Builds a new record and saves it, leaving the key to the database; every nullable column
		''' receives the value passed in, so none of them is stored as NULL through this path.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_FolhaCofreMovimento As Integer, ByVal varFk_Sector As Integer, ByVal varNProp As Integer, ByVal varValor As Double, ByVal varFk_TipoMovimentoFolhaCofre As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		  Dim item As FolhaCofreEntrada = New FolhaCofreEntrada()

		  item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento
		  item.Fk_Sector = varFk_Sector
		  item.NProp = varNProp
		  item.Valor = varValor
		  item.Fk_TipoMovimentoFolhaCofre = varFk_TipoMovimentoFolhaCofre
		  item.CreatedOn = varCreatedOn
		  item.CreatedBy = varCreatedBy
		  item.ModifiedOn = varModifiedOn
		  item.ModifiedBy = varModifiedBy

		  ' Save receives the web request's user name when an HttpContext exists, and the thread
		  ' principal's name otherwise.
		  If Not System.Web.HttpContext.Current Is Nothing Then
			 item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		  Else
			 item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		  End If
		End Sub

		Public Shared Sub Update(ByVal varPk_FolhaCofreEntrada As Integer, ByVal varFk_FolhaCofreMovimento As Integer, ByVal varFk_Sector As Integer, ByVal varNProp As Integer, ByVal varValor As Double, ByVal varFk_TipoMovimentoFolhaCofre As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		  ' No row is read first: every column is overwritten with the arguments, so callers must
		  ' pass the current values of any column they do not mean to change.
		  Dim item As FolhaCofreEntrada = New FolhaCofreEntrada()

		  item.Pk_FolhaCofreEntrada = varPk_FolhaCofreEntrada
		  item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento
		  item.Fk_Sector = varFk_Sector
		  item.NProp = varNProp
		  item.Valor = varValor
		  item.Fk_TipoMovimentoFolhaCofre = varFk_TipoMovimentoFolhaCofre
		  item.CreatedOn = varCreatedOn
		  item.CreatedBy = varCreatedBy
		  item.ModifiedOn = varModifiedOn
		  item.ModifiedBy = varModifiedBy

		  ' The object was marked new by its constructor, and clearing IsNew makes Save update the
		  ' row keyed by varPk_FolhaCofreEntrada instead of inserting one.
		  item.IsNew = False

		  If Not System.Web.HttpContext.Current Is Nothing Then
			 item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		  Else
			 item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		  End If
		End Sub

		#End Region

		#Region "Typed Columns"


		Public Shared ReadOnly Property Pk_FolhaCofreEntradaColumn() As TableSchema.TableColumn
		  Get
			 ' Index 0 matches the first column added in GetTableSchema; every accessor in this
			 ' region relies on that insertion order.
			 Return Schema.Columns(0)
		  End Get
		End Property


		Public Shared ReadOnly Property Fk_FolhaCofreMovimentoColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(1)
		  End Get
		End Property


		Public Shared ReadOnly Property Fk_SectorColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(2)
		  End Get
		End Property


		Public Shared ReadOnly Property NPropColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(3)
		  End Get
		End Property


		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(4)
		  End Get
		End Property


		Public Shared ReadOnly Property Fk_TipoMovimentoFolhaCofreColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(5)
		  End Get
		End Property


		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(6)
		  End Get
		End Property


		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(7)
		  End Get
		End Property


		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		  Get
			 Return Schema.Columns(8)
		  End Get
		End Property


		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		  Get
			 ' Index 9 is the last of the ten columns added in GetTableSchema.
			 Return Schema.Columns(9)
		  End Get
		End Property

		#End Region

		#Region "Columns Struct"

		''' <summary>
		''' Holds the database column names, with the schema's PK_/FK_ casing, under the property
		''' spelling; GetColumnValue and SetColumnValue are called with these strings, so each one
		''' must match a ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns

			 ''' <summary>
			 ''' A Visual Basic structure needs at least one instance member, so this field is what
			 ''' lets the declaration compile.
			 ''' </summary>
			 Dim x As Integer
			 Public Shared Pk_FolhaCofreEntrada As String = "PK_FolhaCofreEntrada"
			 Public Shared Fk_FolhaCofreMovimento As String = "FK_FolhaCofreMovimento"
			 Public Shared Fk_Sector As String = "FK_Sector"
			 Public Shared NProp As String = "NProp"
			 Public Shared Valor As String = "Valor"
			 Public Shared Fk_TipoMovimentoFolhaCofre As String = "FK_TipoMovimentoFolhaCofre"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure

		#End Region
	End Class

End Namespace
