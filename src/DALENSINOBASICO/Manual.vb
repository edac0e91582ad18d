' Maps the M_Manual table in the dbo schema to an ActiveRecord, so each instance holds one row and
' can be loaded, edited and saved through SubSonic. The table schema is built once, stored in the
' shared BaseSchema and registered with the "SubSonicProviderEnsinoBasico" provider. Every
' constructor ensures that schema exists before it either marks the record new or loads a row.
' Properties read and write column values by the names held in the Columns structure, and each
' nullable column is paired with a HasValue flag. Shared Insert and Update helpers save whole rows
' under the current user's name, and the typed column properties look columns up by their position
' in the schema.
Option Strict On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

   ''' <summary>
   ''' ActiveRecord class which wraps the M_Manual table.
   ''' </summary>
   <Serializable()> _
   Public Class Manual
      Inherits ActiveRecord(Of Manual)

#Region " Default Settings "

      ''' <summary>
      ''' Creates a blank record: the schema is ensured first so column lookups work, SetDefaults
      ''' fills values, and MarkNew makes a later Save insert a new row.
      ''' </summary>
      Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is False no defaults are applied at all, unlike the
		''' parameterless constructor; when True, ForceDefaults supplies them. Either way the record
		''' is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults as Boolean )
			SetSQLProps
			if(useDatabaseDefaults)
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose PK_Manual equals keyID; defaults are set before loading, so the
		''' loaded values override them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by matching one column, named as in Columns, against columnValue, again after
		''' defaults are set.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub

#End Region

#Region " Schema and Query Accessor for Manual "

		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column value
		''' is read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		GetTableSchema()
		End Sub

		''' <summary>
		''' Builds the schema lazily on first access, so CreateQuery and the typed column properties
		''' work even before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			If BaseSchema Is Nothing Then
				SetSQLProps
			End If
			Return BaseSchema
		  End Get
		End Property

		''' <summary>
		''' The IsSchemaInitialized guard lets the body run only while the schema is not yet
		''' initialized, so later constructors reuse the shared BaseSchema instead of rebuilding and
		''' re-registering it.
		''' </summary>
		Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
		'Schema declaration
		Dim schema As TableSchema.Table
		' The table is resolved through the "SubSonicProviderEnsinoBasico" provider, and the same
		' name is used when registering below, so the two must stay in step.
		schema = New TableSchema.Table("M_Manual", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
		schema.Columns = New TableSchema.TableColumnCollection()
		schema.SchemaName = "dbo"
		' Columns are added in a fixed order, and the typed column properties at the end of the
		' class read them by that index (PK_Manual is 0, Manuais is 12), so inserting or
		' reordering a column here shifts every index after it.
		Dim colvarPkManual As New TableSchema.TableColumn(schema)
		colvarPkManual.ColumnName = "PK_Manual"
		colvarPkManual.DataType = DbType.Int32
		colvarPkManual.MaxLength = 0
		' The key is generated by the database, so inserts do not need Pk_Manual to be set.
		colvarPkManual.AutoIncrement = True
		colvarPkManual.IsNullable = False
		colvarPkManual.IsPrimaryKey = True
		colvarPkManual.IsForeignKey = False
		colvarPkManual.IsReadOnly = False
		schema.Columns.Add(colvarPkManual)
		Dim colvarTitulo As New TableSchema.TableColumn(schema)
		colvarTitulo.ColumnName = "Titulo"
		colvarTitulo.DataType = DbType.AnsiString
		colvarTitulo.MaxLength = 500
		colvarTitulo.AutoIncrement = False
		colvarTitulo.IsNullable = True
		colvarTitulo.IsPrimaryKey = False
		colvarTitulo.IsForeignKey = False
		colvarTitulo.IsReadOnly = False
		schema.Columns.Add(colvarTitulo)
		Dim colvarISBN13 As New TableSchema.TableColumn(schema)
		colvarISBN13.ColumnName = "ISBN13"
		colvarISBN13.DataType = DbType.AnsiString
		colvarISBN13.MaxLength = 17
		colvarISBN13.AutoIncrement = False
		colvarISBN13.IsNullable = True
		colvarISBN13.IsPrimaryKey = False
		colvarISBN13.IsForeignKey = False
		colvarISBN13.IsReadOnly = False
		schema.Columns.Add(colvarISBN13)
		Dim colvarEditora As New TableSchema.TableColumn(schema)
		colvarEditora.ColumnName = "Editora"
		colvarEditora.DataType = DbType.AnsiString
		colvarEditora.MaxLength = 2000
		colvarEditora.AutoIncrement = False
		colvarEditora.IsNullable = True
		colvarEditora.IsPrimaryKey = False
		colvarEditora.IsForeignKey = False
		colvarEditora.IsReadOnly = False
		schema.Columns.Add(colvarEditora)
		Dim colvarAutores As New TableSchema.TableColumn(schema)
		colvarAutores.ColumnName = "Autores"
		colvarAutores.DataType = DbType.AnsiString
		colvarAutores.MaxLength = 2000
		colvarAutores.AutoIncrement = False
		colvarAutores.IsNullable = True
		colvarAutores.IsPrimaryKey = False
		colvarAutores.IsForeignKey = False
		colvarAutores.IsReadOnly = False
		schema.Columns.Add(colvarAutores)
		' Declared as a plain nullable integer; the schema marks no foreign key on this column.
		Dim colvarFkDistribuicaoCurricular As New TableSchema.TableColumn(schema)
		colvarFkDistribuicaoCurricular.ColumnName = "FK_DistribuicaoCurricular"
		colvarFkDistribuicaoCurricular.DataType = DbType.Int32
		colvarFkDistribuicaoCurricular.MaxLength = 0
		colvarFkDistribuicaoCurricular.AutoIncrement = False
		colvarFkDistribuicaoCurricular.IsNullable = True
		colvarFkDistribuicaoCurricular.IsPrimaryKey = False
		colvarFkDistribuicaoCurricular.IsForeignKey = False
		colvarFkDistribuicaoCurricular.IsReadOnly = False
		schema.Columns.Add(colvarFkDistribuicaoCurricular)
		Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
		colvarAnoLectivo.ColumnName = "AnoLectivo"
		colvarAnoLectivo.DataType = DbType.Int32
		colvarAnoLectivo.MaxLength = 0
		colvarAnoLectivo.AutoIncrement = False
		colvarAnoLectivo.IsNullable = True
		colvarAnoLectivo.IsPrimaryKey = False
		colvarAnoLectivo.IsForeignKey = False
		colvarAnoLectivo.IsReadOnly = False
		schema.Columns.Add(colvarAnoLectivo)
		Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
		colvarCreatedOn.ColumnName = "CreatedOn"
		colvarCreatedOn.DataType = DbType.DateTime
		colvarCreatedOn.MaxLength = 0
		colvarCreatedOn.AutoIncrement = False
		colvarCreatedOn.IsNullable = True
		colvarCreatedOn.IsPrimaryKey = False
		colvarCreatedOn.IsForeignKey = False
		colvarCreatedOn.IsReadOnly = False
		schema.Columns.Add(colvarCreatedOn)
		Dim colvarPreco As New TableSchema.TableColumn(schema)
		colvarPreco.ColumnName = "Preco"
		colvarPreco.DataType = DbType.Double
		colvarPreco.MaxLength = 0
		colvarPreco.AutoIncrement = False
		colvarPreco.IsNullable = True
		colvarPreco.IsPrimaryKey = False
		colvarPreco.IsForeignKey = False
		colvarPreco.IsReadOnly = False
		schema.Columns.Add(colvarPreco)
		Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
		colvarCreatedBy.ColumnName = "CreatedBy"
		colvarCreatedBy.DataType = DbType.AnsiString
		colvarCreatedBy.MaxLength = 50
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
		colvarModifiedBy.MaxLength = 50
		colvarModifiedBy.AutoIncrement = False
		colvarModifiedBy.IsNullable = True
		colvarModifiedBy.IsPrimaryKey = False
		colvarModifiedBy.IsForeignKey = False
		colvarModifiedBy.IsReadOnly = False
		schema.Columns.Add(colvarModifiedBy)
		' A MaxLength of Integer.MaxValue gives this text column no practical length limit in the
		' schema, unlike the other text columns.
		Dim colvarManuais As New TableSchema.TableColumn(schema)
		colvarManuais.ColumnName = "Manuais"
		colvarManuais.DataType = DbType.AnsiString
		colvarManuais.MaxLength = Integer.MaxValue
		colvarManuais.AutoIncrement = False
		colvarManuais.IsNullable = True
		colvarManuais.IsPrimaryKey = False
		colvarManuais.IsForeignKey = False
		colvarManuais.IsReadOnly = False
		schema.Columns.Add(colvarManuais)
			' The shared BaseSchema is what the Schema property returns and what all instances
			' use.
			BaseSchema = schema
			' Add this schema to the provider.
			' This is needed to help with various issues (such as cascade delete).
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_Manual",schema)
		End If
		End Sub

		''' <summary>
		''' Starts a query against M_Manual; going through Schema guarantees the schema is built
		''' first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region " Props "

      ''' <summary>
      ''' Values flow through GetColumnValue and SetColumnValue keyed by the Columns names, so those
      ''' strings must match the ColumnName values set in GetTableSchema.
      ''' </summary>
      <XmlAttribute("Pk_Manual")> _
		Public Property Pk_Manual As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Manual)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_Manual, value)
			End Set
		End Property
	  
      <XmlAttribute("Titulo")> _
		Public Property Titulo As String
			Get
				Return GetColumnValue(Of String)(Columns.Titulo)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Titulo, value)
			End Set
		End Property
	  
      <XmlAttribute("ISBN13")> _
		Public Property ISBN13 As String
			Get
				Return GetColumnValue(Of String)(Columns.ISBN13)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ISBN13, value)
			End Set
		End Property
	  
      <XmlAttribute("Editora")> _
		Public Property Editora As String
			Get
				Return GetColumnValue(Of String)(Columns.Editora)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Editora, value)
			End Set
		End Property
	  
      <XmlAttribute("Autores")> _
		Public Property Autores As String
			Get
				Return GetColumnValue(Of String)(Columns.Autores)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Autores, value)
			End Set
		End Property
	  
      <XmlAttribute("Fk_DistribuicaoCurricular")> _
		Public Property Fk_DistribuicaoCurricular As Integer
			Get
				' A NULL column reads as 0, so here 0 and NULL look the same;
				' Fk_DistribuicaoCurricularHasValue tells them apart.
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DistribuicaoCurricular).GetValueOrDefault
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_DistribuicaoCurricular, value)
			End Set
		End Property
	  
      <XmlIgnoreAttribute()> _
		Public Property Fk_DistribuicaoCurricularHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DistribuicaoCurricular).HasValue
			End Get
			Set(ByVal value As Boolean)
			  ' False stores NULL; True stores 0 only when the column is currently NULL and
			  ' otherwise keeps the existing value, so a stored 7 stays 7.
			  If (Not value) Then
				 SetColumnValue(Columns.Fk_DistribuicaoCurricular, Nothing)
			  Else
				 If value AndAlso Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DistribuicaoCurricular).HasValue Then
					 SetColumnValue(Columns.Fk_DistribuicaoCurricular, 0)
				 End If
			  End If
			End Set
		End Property
	  
      <XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo As Integer
			Get
				' A NULL AnoLectivo reads as 0, the same as Fk_DistribuicaoCurricular;
				' AnoLectivoHasValue distinguishes the two.
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).GetValueOrDefault
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property
	  
      <XmlIgnoreAttribute()> _
		Public Property AnoLectivoHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).HasValue
			End Get
			Set(ByVal value As Boolean)
			  If (Not value) Then
				 SetColumnValue(Columns.AnoLectivo, Nothing)
			  Else
				 If value AndAlso Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).HasValue Then
					 SetColumnValue(Columns.AnoLectivo, 0)
				 End If
			  End If
			End Set
		End Property
	  
      <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' A NULL date reads as 1 January 1900 rather than DateTime.MinValue;
				' CreatedOnHasValue separates a real value from this fallback.
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
	  
      <XmlIgnoreAttribute()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
			  If (Not value) Then
				 SetColumnValue(Columns.CreatedOn, Nothing)
			  Else
				 If value AndAlso Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					 ' Setting the flag to True on a NULL column stores the same 1900 date the
					 ' getter falls back to, so the getter's result does not change.
					 SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				 End If
			  End If
			End Set
		End Property
	  
      <XmlAttribute("Preco")> _
		Public Property Preco As Double
			Get
				' NULL reads as 0.0; PrecoHasValue separates that from a stored zero.
				Return GetColumnValue(Of Nullable(Of Double))(Columns.Preco).GetValueOrDefault
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Preco, value)
			End Set
		End Property
	  
      <XmlIgnoreAttribute()> _
		Public Property PrecoHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.Preco).HasValue
			End Get
			Set(ByVal value As Boolean)
			  If (Not value) Then
				 SetColumnValue(Columns.Preco, Nothing)
			  Else
				 If value AndAlso Not GetColumnValue(Of Nullable(Of Double))(Columns.Preco).HasValue Then
					 SetColumnValue(Columns.Preco, 0)
				 End If
			  End If
			End Set
		End Property
	  
      <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
	  
      <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				' Uses the same 1900 fallback as CreatedOn, and ModifiedOnHasValue plays the same
				' role.
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
	  
      <XmlIgnoreAttribute()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
			  If (Not value) Then
				 SetColumnValue(Columns.ModifiedOn, Nothing)
			  Else
				 If value AndAlso Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					 SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				 End If
			  End If
			End Set
		End Property
	  
      <XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
	  
      <XmlAttribute("Manuais")> _
		Public Property Manuais As String
			Get
				Return GetColumnValue(Of String)(Columns.Manuais)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Manuais, value)
			End Set
		End Property
	  
#End Region


#Region " Columns Struct "

		''' <summary>
		''' Holds the column names that the properties use as keys; each must equal a ColumnName
		''' defined in GetTableSchema, and the casing can differ from the property name, as
		''' Pk_Manual maps to "PK_Manual".
		''' </summary>
		Public Structure Columns

			Dim x As Integer
			Public Shared Pk_Manual As String = "PK_Manual"
			Public Shared Titulo As String = "Titulo"
			Public Shared ISBN13 As String = "ISBN13"
			Public Shared Editora As String = "Editora"
			Public Shared Autores As String = "Autores"
			Public Shared Fk_DistribuicaoCurricular As String = "FK_DistribuicaoCurricular"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared Preco As String = "Preco"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared Manuais As String = "Manuais"
		End Structure

#End Region

#Region " Shared Query Helpers "

      ''' <summary>
      ''' Builds a new record from the arguments and saves it, leaving the key to the database. The
      ''' nullable columns are set through non-nullable properties, so this helper never writes NULL
      ''' to them: an AnoLectivo of 0 is stored as 0.
      ''' </summary>
      Public Shared Sub Insert(varTitulo As String,varISBN13 As String,varEditora As String,varAutores As String,varFk_DistribuicaoCurricular As Integer,varAnoLectivo As Integer,varCreatedOn As DateTime,varPreco As Double,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varManuais As String)
		Dim item As New Manual()

		item.Titulo = varTitulo
		item.ISBN13 = varISBN13
		item.Editora = varEditora
		item.Autores = varAutores
		item.Fk_DistribuicaoCurricular = varFk_DistribuicaoCurricular
		item.AnoLectivo = varAnoLectivo
		item.CreatedOn = varCreatedOn
		item.Preco = varPreco
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.Manuais = varManuais

	' The name passed to Save comes from the current web user when an HttpContext exists and from
	' the thread principal otherwise.
	If HttpContext.Current IsNot Nothing Then
		item.Save(HttpContext.Current.User.Identity.Name)
	Else
		item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	
      End Sub

      ''' <summary>
      ''' Rewrites every column of the row keyed by varPk_Manual from the arguments, including
      ''' CreatedOn and CreatedBy, so callers must pass the existing values of any fields they mean
      ''' to keep.
      ''' </summary>
      Public Shared Sub Update(varPk_Manual As Integer,varTitulo As String,varISBN13 As String,varEditora As String,varAutores As String,varFk_DistribuicaoCurricular As Integer,varAnoLectivo As Integer,varCreatedOn As DateTime,varPreco As Double,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varManuais As String)
		Dim item As New Manual()

		item.Pk_Manual = varPk_Manual
		item.Titulo = varTitulo
		item.ISBN13 = varISBN13
		item.Editora = varEditora
		item.Autores = varAutores
		item.Fk_DistribuicaoCurricular = varFk_DistribuicaoCurricular
		item.AnoLectivo = varAnoLectivo
		item.CreatedOn = varCreatedOn
		item.Preco = varPreco
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.Manuais = varManuais
			' The parameterless constructor marked the record new; clearing IsNew makes Save
			' update the existing row keyed by Pk_Manual instead of inserting another.
			item.IsNew = False

	If HttpContext.Current IsNot Nothing Then
		item.Save(HttpContext.Current.User.Identity.Name)
	Else
		item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	
      End Sub

#End Region

#Region " Typed Columns "

		''' <summary>
		''' Looks columns up by position in the schema's column list, relying on the add order in
		''' GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_ManualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property TituloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property ISBN13Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property EditoraColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property AutoresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_DistribuicaoCurricularColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property PrecoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		''' <summary>
		''' Index 12 is the last column added, Manuais; a column appended to the schema would take
		''' index 13.
		''' </summary>
		Public Shared ReadOnly Property ManuaisColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

#End Region

	
	End Class

End Namespace
