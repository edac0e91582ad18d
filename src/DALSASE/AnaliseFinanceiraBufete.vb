' Maps rows of the dbo table E_AnaliseFinanceiraBufete to objects through SubSonic's ActiveRecord
' base, and supplies a list type that can prune its loaded records in memory. The table schema is
' built on first use and registered with the SubSonicProviderGallerex provider. Each constructor
' and the static Schema property go through that step before any column is read or written. Typed
' properties read and write values by column name through the base class, reporting database nulls
' as 0 or 1 January 1900, with separate flags that show whether a value is null. Static Insert and
' Update fill a fresh record from their arguments and save it under the current web or thread user
' name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	#Region "Collection"
	''' <summary>
	''' Strongly-typed collection for the AnaliseFinanceiraBufete class.
	''' </summary>
	<Serializable()> _
	Public Class AnaliseFinanceiraBufeteCollection
		Inherits ActiveList(Of AnaliseFinanceiraBufete, AnaliseFinanceiraBufeteCollection)
		
		''' <summary>
		''' Removes, in place, every loaded record whose property differs from the value of any
		''' Equals where clause held by the list, then returns the same list, so only records equal
		''' on all those clauses remain; clauses with other comparisons never remove anything. For
		''' example, with a clause Total Equals 5.0 over records with Total 5.0 and 3.0, the 3.0
		''' record is removed and the 5.0 record stays.
		''' </summary>
		Public Function Filter() As AnaliseFinanceiraBufeteCollection
			' Walks from the last index down, so removing the current item never shifts an item
			' that has not yet been visited.
			Dim i As Integer = Me.Count - 1
			Dim obj As AnaliseFinanceiraBufete
			Do Until i < 0
				obj = Me(i)
				For Each colWhere As Where In Me.wheres
					Dim isMatch As Boolean = False
					' The property is looked up by the where's column name, ignoring case, so that
					' name must match a public property of the record apart from case.
					Dim property_ As Reflection.PropertyInfo = obj.GetType().GetProperty(colWhere.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					If property_.CanRead Then
						Dim v1 As Object = property_.GetValue(obj, Nothing)
						Select Case colWhere.Comparison
							Case Comparison.Equals
								Dim v2 As Object = colWhere.ParameterValue
								' isMatch here means the record failed the clause and is to be
								' dropped. Object.Equals also compares the boxed types, so a
								' clause value of Integer 5 never equals a Double property holding
								' 5.0.
								If Not Object.Equals(v1, v2) Then
									isMatch = True 
								End If
						End Select
					End If
					If isMatch Then
						Me.Remove(obj)
						' One failed clause is enough, so the remaining clauses are skipped for
						' this record.
						Exit For
					End If
				Next
				i -= 1
			Loop   
			Return Me
		End Function
	End Class
	#End Region
	
	#Region "Active Record object"
	''' <summary>
	''' This is an ActiveRecord class which wraps the E_AnaliseFinanceiraBufete table.
	''' </summary>
	<Serializable()> _
	Public Class AnaliseFinanceiraBufete
		Inherits ActiveRecord(Of AnaliseFinanceiraBufete)
		
#Region "Default Settings"
		#Region "Constructors"
		''' <summary>
		''' Builds a blank record ready for insert: schema first, because the column accessors
		''' depend on it, then the defaults, then the new flag so that Save inserts.
		''' </summary>
		Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults. Database defaults are
		''' applied only when the argument is True; with False the columns start unset.
		''' </summary>
		Sub New(useDatabaseDefaults as Boolean)
			SetSQLProps()
			If useDatabaseDefaults
                ForceDefaults()
			End If
			MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub


		''' <summary>
		''' Loads the row whose primary key equals keyID; the defaults applied first are replaced by
		''' the loaded values.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by a match on a single column; columnName is expected to be one of the names held
		''' in Columns.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		#End Region

		#Region "Schema and Query Accessor"
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Lazy accessor used by CreateQuery and the column properties, so the schema is built on
		''' the first static use even if no record has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		Private Shared Sub GetTableSchema()
			' Skips the build once the base reports the schema as initialised, so repeated
			' constructor calls reuse the existing definition.
			If Not IsSchemaInitialized
				'Schema declaration
				Dim tableSchemaDef as TableSchema.Table
				' The table is bound to the SubSonicProviderGallerex provider, and the same name
				' is used when the schema is registered below; the two names must agree.
				tableSchemaDef = New TableSchema.Table("E_AnaliseFinanceiraBufete", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				tableSchemaDef.Columns = new TableSchema.TableColumnCollection()
				tableSchemaDef.SchemaName = "dbo"
				'columns

				Dim colvarPkAnaliseFinanceiraBufete As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				' Columns are added in this order, and the Column properties further down fetch
				' them by position 0 to 10, so reordering these blocks changes what those
				' properties return.
				colvarPkAnaliseFinanceiraBufete.ColumnName = "PK_AnaliseFinanceiraBufete"
				colvarPkAnaliseFinanceiraBufete.DataType = DbType.Int32
				colvarPkAnaliseFinanceiraBufete.MaxLength = 0
				' The database assigns this auto-increment, non-nullable key, which is why Insert
				' never sets it.
				colvarPkAnaliseFinanceiraBufete.AutoIncrement = true
				colvarPkAnaliseFinanceiraBufete.IsNullable = false
				colvarPkAnaliseFinanceiraBufete.IsPrimaryKey = true
				colvarPkAnaliseFinanceiraBufete.IsForeignKey = false
				colvarPkAnaliseFinanceiraBufete.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarPkAnaliseFinanceiraBufete)
				
				Dim colvarFkAnaliseFinanceira As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarFkAnaliseFinanceira.ColumnName = "FK_AnaliseFinanceira"
				colvarFkAnaliseFinanceira.DataType = DbType.Int32
				colvarFkAnaliseFinanceira.MaxLength = 0
				colvarFkAnaliseFinanceira.AutoIncrement = false
				' Nullable, so the getter reports null as 0 and Fk_AnaliseFinanceiraHasValue tells
				' the two apart.
				colvarFkAnaliseFinanceira.IsNullable = true
				colvarFkAnaliseFinanceira.IsPrimaryKey = false
				colvarFkAnaliseFinanceira.IsForeignKey = false
				colvarFkAnaliseFinanceira.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarFkAnaliseFinanceira)
				
				Dim colvarDescricaoOutras As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarDescricaoOutras.ColumnName = "DescricaoOutras"
				' AnsiString of at most 50 characters; CreatedBy and ModifiedBy follow the same
				' rule.
				colvarDescricaoOutras.DataType = DbType.AnsiString
				colvarDescricaoOutras.MaxLength = 50
				colvarDescricaoOutras.AutoIncrement = false
				colvarDescricaoOutras.IsNullable = true
				colvarDescricaoOutras.IsPrimaryKey = false
				colvarDescricaoOutras.IsForeignKey = false
				colvarDescricaoOutras.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarDescricaoOutras)
				
				Dim colvarReceitasProprias As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarReceitasProprias.ColumnName = "ReceitasProprias"
				colvarReceitasProprias.DataType = DbType.Double
				colvarReceitasProprias.MaxLength = 0
				colvarReceitasProprias.AutoIncrement = false
				colvarReceitasProprias.IsNullable = true
				colvarReceitasProprias.IsPrimaryKey = false
				colvarReceitasProprias.IsForeignKey = false
				colvarReceitasProprias.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarReceitasProprias)
				
				Dim colvarOutras As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarOutras.ColumnName = "Outras"
				colvarOutras.DataType = DbType.Double
				colvarOutras.MaxLength = 0
				colvarOutras.AutoIncrement = false
				colvarOutras.IsNullable = true
				colvarOutras.IsPrimaryKey = false
				colvarOutras.IsForeignKey = false
				colvarOutras.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarOutras)
				
				Dim colvarGeneros As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarGeneros.ColumnName = "Generos"
				colvarGeneros.DataType = DbType.Double
				colvarGeneros.MaxLength = 0
				colvarGeneros.AutoIncrement = false
				colvarGeneros.IsNullable = true
				colvarGeneros.IsPrimaryKey = false
				colvarGeneros.IsForeignKey = false
				colvarGeneros.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarGeneros)
				
				Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarTotal.ColumnName = "Total"
				colvarTotal.DataType = DbType.Double
				colvarTotal.MaxLength = 0
				colvarTotal.AutoIncrement = false
				colvarTotal.IsNullable = true
				colvarTotal.IsPrimaryKey = false
				colvarTotal.IsForeignKey = false
				colvarTotal.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarTotal)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchemaDef)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
					tableSchemaDef.Columns.Add(colvarModifiedBy)
				
				' Stored before registration, so the Schema property returns this definition from
				' now on.
				BaseSchema = tableSchemaDef
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AnaliseFinanceiraBufete",tableSchemaDef)
			End If
		End Sub
        #End Region
        #Region "Query Accessor"
        ''' <summary>
        ''' Starts a SubSonic Query against this table; going through Schema builds the schema if no
        ''' record has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
        #End Region

#End Region

#Region "Data Properties"
		<XmlAttribute("Pk_AnaliseFinanceiraBufete")> _
		Public Property Pk_AnaliseFinanceiraBufete As Integer
			Get
				' The key column is not nullable, so no HasValue flag is offered for it.
				Return GetColumnValue(Of Integer)(Columns.Pk_AnaliseFinanceiraBufete)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_AnaliseFinanceiraBufete, Value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_AnaliseFinanceira")> _
		Public Property Fk_AnaliseFinanceira As Integer
			Get
				' Null is reported as 0, so a stored 0 and a missing reference read the same here;
				' use Fk_AnaliseFinanceiraHasValue to tell them apart.
				Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira)
				If Not v.HasValue Then
					Return 0
				Else
					Return v.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_AnaliseFinanceira, Value)
			End Set
		End Property
		
		''' <summary>
		''' Left out of XML, so serialized output carries only the value property, where a null
		''' column appears as 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AnaliseFinanceiraHasValue As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnaliseFinanceira)
				' False writes a database null. True writes 0 only when the column is currently
				' null and keeps any existing value: null followed by True gives 0, while 12
				' followed by True stays 12.
				If Not value Then
					SetColumnValue(Columns.Fk_AnaliseFinanceira, Nothing)
				Else
					If value And Not v.HasValue Then
						SetColumnValue(Columns.Fk_AnaliseFinanceira, 0)
					End If
				End If
			End Set
		End Property
		  
		<XmlAttribute("DescricaoOutras")> _
		Public Property DescricaoOutras As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoOutras)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DescricaoOutras, Value)
			End Set
		End Property
		  
		<XmlAttribute("ReceitasProprias")> _
		Public Property ReceitasProprias As Double
			Get
				' Same null-to-0 mapping as the other Double columns; ReceitasPropriasHasValue
				' separates a real 0 from null.
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.ReceitasProprias)
				If Not v.HasValue Then
					Return 0
				Else
					Return v.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.ReceitasProprias, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ReceitasPropriasHasValue As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ReceitasProprias).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.ReceitasProprias)
				' Same rule as the other flags: False nulls the column, and True fills it with 0
				' only when it is empty.
				If Not value Then
					SetColumnValue(Columns.ReceitasProprias, Nothing)
				Else
					If value And Not v.HasValue Then
						SetColumnValue(Columns.ReceitasProprias, 0)
					End If
				End If
			End Set
		End Property
		  
		<XmlAttribute("Outras")> _
		Public Property Outras As Double
			Get
				' A null Outras reads as 0 and is told apart only through OutrasHasValue.
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.Outras)
				If Not v.HasValue Then
					Return 0
				Else
					Return v.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Outras, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OutrasHasValue As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Outras).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.Outras)
				If Not value Then
					SetColumnValue(Columns.Outras, Nothing)
				Else
					If value And Not v.HasValue Then
						SetColumnValue(Columns.Outras, 0)
					End If
				End If
			End Set
		End Property
		  
		<XmlAttribute("Generos")> _
		Public Property Generos As Double
			Get
				' A null Generos reads as 0 and is told apart only through GenerosHasValue.
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.Generos)
				If Not v.HasValue Then
					Return 0
				Else
					Return v.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Generos, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property GenerosHasValue As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Generos).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.Generos)
				If Not value Then
					SetColumnValue(Columns.Generos, Nothing)
				Else
					If value And Not v.HasValue Then
						SetColumnValue(Columns.Generos, 0)
					End If
				End If
			End Set
		End Property
		  
		<XmlAttribute("Total")> _
		Public Property Total As Double
			Get
				' Total is stored as given and is not computed from the other amounts here; null
				' reads as 0.
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If Not v.HasValue Then
					Return 0
				Else
					Return v.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Total, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalHasValue As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Total).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim v As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If Not value Then
					SetColumnValue(Columns.Total, Nothing)
				Else
					If value And Not v.HasValue Then
						SetColumnValue(Columns.Total, 0)
					End If
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim v As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not v.HasValue Then
					' Null is read as 1 January 1900. Because the HasValue setter writes this same
					' date, a row filled that way reads the same through this getter as a null
					' one.
					Return New DateTime(1900, 1, 1)
				Else
					Return v.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim v As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else
					If value And Not v.HasValue Then
						' Marks the date as present using the same 1900 placeholder that the
						' getter returns for null.
						SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
					End If
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' Strings pass null through unchanged, so no HasValue flag exists for them.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim v As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not v.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return v.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim v As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else
					If value And Not v.HasValue Then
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
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		
#End Region

#Region "Aggregate Properties"
''' <summary>
''' Inserts a record, can be used with the Object Query Builder
''' </summary>
Public Shared Sub Insert(varFk_AnaliseFinanceira As Integer,varDescricaoOutras As String,varReceitasProprias As Double,varOutras As Double,varGeneros As Double,varTotal As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	' The parameterless constructor marks the item new, so Save inserts it, and the key is left
	' for the database to assign.
	Dim item As New AnaliseFinanceiraBufete()
	
	' The parameters cannot be null, so every nullable column receives a value; for example, an Fk
	' of 0 is saved as 0, not as null.
	item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
	item.DescricaoOutras = varDescricaoOutras
	item.ReceitasProprias = varReceitasProprias
	item.Outras = varOutras
	item.Generos = varGeneros
	item.Total = varTotal
	item.CreatedOn = varCreatedOn
	item.CreatedBy = varCreatedBy
	item.ModifiedOn = varModifiedOn
	item.ModifiedBy = varModifiedBy
	' Save receives the web user's name when a request is active, and otherwise the name from the
	' thread principal.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		'  Utilizado principalmente no ambiente do workflow:
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub
	
''' <summary>
''' Updates a record, can be used with the Object Query Builder
''' </summary>
Public Shared Sub Update(varPk_AnaliseFinanceiraBufete As Integer,varFk_AnaliseFinanceira As Integer,varDescricaoOutras As String,varReceitasProprias As Double,varOutras As Double,varGeneros As Double,varTotal As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
		' The record is built fresh rather than loaded, so every column, including CreatedOn and
		' CreatedBy, is overwritten with the arguments.
		Dim item As New AnaliseFinanceiraBufete()
		
		item.Pk_AnaliseFinanceiraBufete = varPk_AnaliseFinanceiraBufete
		item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
		item.DescricaoOutras = varDescricaoOutras
		item.ReceitasProprias = varReceitasProprias
		item.Outras = varOutras
		item.Generos = varGeneros
		item.Total = varTotal
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		
		' Clearing the new flag makes Save update the row with this key instead of inserting a new
		' one.
		item.IsNew = False
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			'  Utilizado principalmente no ambiente do workflow:
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
#End Region
	
#Region "Columns Struct"
	Public Shared ReadOnly Property Pk_AnaliseFinanceiraBufeteColumn() As TableSchema.TableColumn
		Get
			' Each index matches the Add order in GetTableSchema, starting here at 0 for the key.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_AnaliseFinanceiraColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescricaoOutrasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property ReceitasPropriasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property OutrasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property GenerosColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			' Last of the eleven columns, at index 10.
			Return Schema.Columns(10)
		End Get
	End Property
	
#End Region	

#Region "Columns Struct"
	''' <summary>
	''' Column-name keys used by the property accessors; each must match a ColumnName set in
	''' GetTableSchema.
	''' </summary>
	Public Structure Columns
		
		 Public x As Integer
		 ''' <summary>
		 ''' The uppercase PK matches the schema column name, not the property name
		 ''' Pk_AnaliseFinanceiraBufete.
		 ''' </summary>
		 Public Shared Pk_AnaliseFinanceiraBufete As String = "PK_AnaliseFinanceiraBufete"
		 Public Shared Fk_AnaliseFinanceira As String = "FK_AnaliseFinanceira"
		 Public Shared DescricaoOutras As String = "DescricaoOutras"
		 Public Shared ReceitasProprias As String = "ReceitasProprias"
		 Public Shared Outras As String = "Outras"
		 Public Shared Generos As String = "Generos"
		 Public Shared Total As String = "Total"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		
	End Structure
#End Region
	
End Class
#End Region
End Namespace
