' Maps the dbo.PessoalSubsidioFamiliar table to a SubSonic active record, plus a list type that
' holds those records. The record's shared schema is built once, on first use, by GetTableSchema.
' It is stored in BaseSchema and registered with the SubSonicProviderGalmelioPessoal provider;
' every constructor, Schema, CreateQuery and the typed column accessors go through it. Typed
' properties read and write values by the names in the Columns structure. Nullable columns also
' get a HasValue flag, because their typed getters turn a null into a plain default. Insert and
' Update build a record from separate arguments and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' List of PessoalSubsidioFamiliar records whose Filter method prunes the already loaded items
	''' in memory against the conditions held in the base list's wheres.
	''' </summary>
	<Serializable()> _
	Public Class PessoalSubsidioFamiliarCollection
	Inherits ActiveList(Of PessoalSubsidioFamiliar, PessoalSubsidioFamiliarCollection)
	Public Sub New()
		
	End Sub
	
	''' <summary>
	''' Keeps an item only if, for every Equals condition, the property named by the condition
	''' equals the condition's parameter value. Conditions with any other comparison kind never
	''' remove an item. The list is changed in place and returned, so calls can be chained. For
	''' example, with one condition Fk_Pessoal = 7, items whose Fk_Pessoal reads 3 are dropped and
	''' those reading 7 stay.
	''' </summary>
	Public Function Filter() As PessoalSubsidioFamiliarCollection

		' Walks from the last index down, so removing the current item never shifts an item that
		' has not been visited yet.
		For i as Integer = Me.Count - 1 To 0 Step -1
			Dim item As PessoalSubsidioFamiliar = Me(i)
			' removeItem starts False for each condition, so the first condition that fails is the
			' one that removes the item.
			For Each w As Where In wheres
				Dim removeItem as Boolean = False
				' The condition's column name is looked up as a property name on the item, so the
				' two must match apart from case.
				Dim prop as System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				' A property that cannot be read is skipped, so a condition on it never removes an
				' item.
				If prop.CanRead Then
				Dim val As Object = prop.GetValue(item, Nothing)
					Select Case w.Comparison
					Case Comparison.Equals
						' Object.Equals compares the type as well as the value: a boxed Integer 7
						' is not equal to a boxed Long 7. Also, a nullable column that reads as 0
						' matches a parameter of Integer 0.
						If Not Object.Equals(val, w.ParameterValue) Then
							removeItem = True
						End If
					End Select
				End If
				If removeItem Then
					Me.Remove(item)
					' The item is already gone, so its remaining conditions are skipped and the
					' outer loop moves to the next lower index.
					Exit For
				End If
				Next
			Next
		Return Me
	End Function
	
	End Class
	
	''' <summary>
	''' Active record for one row of the table. All instances share one static schema, and the
	''' column values are held by the base class and reached through GetColumnValue and
	''' SetColumnValue.
	''' </summary>
	<Serializable()> _
	Public Class PessoalSubsidioFamiliar
		Inherits ActiveRecord(Of PessoalSubsidioFamiliar)
        ''' <summary>
        ''' Creates an unsaved record with the schema defaults applied. SetSQLProps runs first so
        ''' the shared schema exists before defaults are set or the record is marked new.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the
		''' parameterless constructor. When it is True, ForceDefaults is used instead of
		''' SetDefaults.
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
	''' Builds the schema and applies defaults, then loads the row whose primary key equals keyID.
	''' </summary>
	Public Sub New(keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Follows the same order as the key constructor, but loads by any column name and value.
	''' columnName is expected to be one of the Columns names.
	''' </summary>
	Public Sub New(columnName As String, columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub

		''' <summary>
		''' Every constructor calls this first; it builds the schema only when none has been built
		''' yet.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

	
	''' <summary>
	''' Builds the schema lazily, so shared helpers such as CreateQuery and the typed column
	''' accessors work even before any instance has been created.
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
		''' Builds the table description once, guarded by IsSchemaInitialized. It stores the result
		''' in BaseSchema and registers it with the provider by table name. Columns are added in a
		''' fixed order, and the Typed Columns accessors depend on that order by index.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("PessoalSubsidioFamiliar", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkPessoalSubsidioFamiliar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Identity primary key: it is marked AutoIncrement and not nullable, and Insert
				' never assigns it.
				colvarPkPessoalSubsidioFamiliar.ColumnName = "PK_PessoalSubsidioFamiliar"
				colvarPkPessoalSubsidioFamiliar.DataType = DbType.Int32
				colvarPkPessoalSubsidioFamiliar.MaxLength = 0
				colvarPkPessoalSubsidioFamiliar.AutoIncrement = true
				colvarPkPessoalSubsidioFamiliar.IsNullable = false
				colvarPkPessoalSubsidioFamiliar.IsPrimaryKey = true
				colvarPkPessoalSubsidioFamiliar.IsForeignKey = false
				colvarPkPessoalSubsidioFamiliar.IsReadOnly = false
				schema.Columns.Add(colvarPkPessoalSubsidioFamiliar)
				
				Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' IsForeignKey is false, so this schema declares no relation for the column, and
				' the ForeignKey region below stays empty.
				colvarFkPessoal.ColumnName = "FK_Pessoal"
				colvarFkPessoal.DataType = DbType.Int32
				colvarFkPessoal.MaxLength = 0
				colvarFkPessoal.AutoIncrement = false
				colvarFkPessoal.IsNullable = true
				colvarFkPessoal.IsPrimaryKey = false
				colvarFkPessoal.IsForeignKey = false
				colvarFkPessoal.IsReadOnly = false
				schema.Columns.Add(colvarFkPessoal)
				
				Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoCivil.ColumnName = "AnoCivil"
				colvarAnoCivil.DataType = DbType.Int32
				colvarAnoCivil.MaxLength = 0
				colvarAnoCivil.AutoIncrement = false
				colvarAnoCivil.IsNullable = true
				colvarAnoCivil.IsPrimaryKey = false
				colvarAnoCivil.IsForeignKey = false
				colvarAnoCivil.IsReadOnly = false
				schema.Columns.Add(colvarAnoCivil)
				
				Dim colvarRendimentoAgregado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRendimentoAgregado.ColumnName = "RendimentoAgregado"
				' Both income columns are nullable Doubles; their properties read a null as 0.
				colvarRendimentoAgregado.DataType = DbType.Double
				colvarRendimentoAgregado.MaxLength = 0
				colvarRendimentoAgregado.AutoIncrement = false
				colvarRendimentoAgregado.IsNullable = true
				colvarRendimentoAgregado.IsPrimaryKey = false
				colvarRendimentoAgregado.IsForeignKey = false
				colvarRendimentoAgregado.IsReadOnly = false
				schema.Columns.Add(colvarRendimentoAgregado)
				
				Dim colvarRendimentoEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRendimentoEscalao.ColumnName = "RendimentoEscalao"
				colvarRendimentoEscalao.DataType = DbType.Double
				colvarRendimentoEscalao.MaxLength = 0
				colvarRendimentoEscalao.AutoIncrement = false
				colvarRendimentoEscalao.IsNullable = true
				colvarRendimentoEscalao.IsPrimaryKey = false
				colvarRendimentoEscalao.IsForeignKey = false
				colvarRendimentoEscalao.IsReadOnly = false
				schema.Columns.Add(colvarRendimentoEscalao)
				
				Dim colvarEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalao.ColumnName = "Escalao"
				' Escalao is an ANSI string of at most 10 characters; CreatedBy and ModifiedBy
				' below allow 50.
				colvarEscalao.DataType = DbType.AnsiString
				colvarEscalao.MaxLength = 10
				colvarEscalao.AutoIncrement = false
				colvarEscalao.IsNullable = true
				colvarEscalao.IsPrimaryKey = false
				colvarEscalao.IsForeignKey = false
				colvarEscalao.IsReadOnly = false
				schema.Columns.Add(colvarEscalao)
				
				Dim colvarRegimeMonoparental As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRegimeMonoparental.ColumnName = "RegimeMonoparental"
				' RegimeMonoparental and Gravidez are nullable booleans, so they have three states
				' in the table but only two through their plain Boolean properties.
				colvarRegimeMonoparental.DataType = DbType.Boolean
				colvarRegimeMonoparental.MaxLength = 0
				colvarRegimeMonoparental.AutoIncrement = false
				colvarRegimeMonoparental.IsNullable = true
				colvarRegimeMonoparental.IsPrimaryKey = false
				colvarRegimeMonoparental.IsForeignKey = false
				colvarRegimeMonoparental.IsReadOnly = false
				schema.Columns.Add(colvarRegimeMonoparental)
				
				Dim colvarGravidez As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarGravidez.ColumnName = "Gravidez"
				colvarGravidez.DataType = DbType.Boolean
				colvarGravidez.MaxLength = 0
				colvarGravidez.AutoIncrement = false
				colvarGravidez.IsNullable = true
				colvarGravidez.IsPrimaryKey = false
				colvarGravidez.IsForeignKey = false
				colvarGravidez.IsReadOnly = false
				schema.Columns.Add(colvarGravidez)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schema.Columns.Add(colvarModifiedBy)
				
				' The finished schema becomes the shared BaseSchema that the Schema property and
				' the constructors rely on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalSubsidioFamiliar",schema)
			End If
		End Sub
		
		#Region "Query Accessor"
	''' <summary>
	''' Returns a query scoped to this table, using the schema through the lazily building Schema
	''' property.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	#End Region
	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names as shared strings, so properties and callers use one spelling.
		''' Each must match the ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			
			 ''' <summary>
			 ''' Visual Basic requires a structure to have at least one instance member; this field
			 ''' gives Columns one.
			 ''' </summary>
			 Dim x As Integer
			 Public Shared Pk_PessoalSubsidioFamiliar As String = "PK_PessoalSubsidioFamiliar"
			 Public Shared Fk_Pessoal As String = "FK_Pessoal"
			 Public Shared AnoCivil As String = "AnoCivil"
			 Public Shared RendimentoAgregado As String = "RendimentoAgregado"
			 Public Shared RendimentoEscalao As String = "RendimentoEscalao"
			 Public Shared Escalao As String = "Escalao"
			 Public Shared RegimeMonoparental As String = "RegimeMonoparental"
			 Public Shared Gravidez As String = "Gravidez"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
		#End Region
		
		
	#Region "Ancestor Accessors"
		#End Region
	
	#Region "Props"
  		
		''' <summary>
		''' Primary key, read directly as Integer with no HasValue companion because the column is
		''' declared not nullable.
		''' </summary>
		<XmlAttribute("Pk_PessoalSubsidioFamiliar")> _
		Public Property Pk_PessoalSubsidioFamiliar As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_PessoalSubsidioFamiliar)
			End Get
			Set
				SetColumnValue(Columns.Pk_PessoalSubsidioFamiliar, Value)
			End Set
		End Property
		
		''' <summary>
		''' This nullable column is exposed as a plain Integer. Return Nothing in an Integer getter
		''' yields 0, so a null and a stored 0 read the same; check Fk_PessoalHasValue to tell them
		''' apart.
		''' </summary>
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal As Integer
			Get
				If Not GetColumnValue(Of Int32?)(Columns.Fk_Pessoal) Is Nothing Then
					Return GetColumnValue(Of Int32?)(Columns.Fk_Pessoal).Value
				Else
					Return Nothing
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Pessoal, Value)
			End Set
		End Property
		
		
		''' <summary>
		''' Setting False stores a null. Setting True stores 0 only when the column is null, and
		''' otherwise keeps the current value. For example, with the column null, setting this to
		''' True makes Fk_Pessoal read 0 and this flag read True.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue As Boolean
        Get
	If GetColumnValue(Of Int32?)(Columns.Fk_Pessoal) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.Fk_Pessoal, Nothing)
        Else
            If Value And GetColumnValue(Of Int32?)(Columns.Fk_Pessoal) Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End If
End Set
			End Property
		
		''' <summary>
		''' Same null handling as Fk_Pessoal: a null reads as 0, and AnoCivilHasValue tells it apart
		''' from a stored 0.
		''' </summary>
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil As Integer
			Get
				If Not GetColumnValue(Of Int32?)(Columns.AnoCivil) Is Nothing Then
					Return GetColumnValue(Of Int32?)(Columns.AnoCivil).Value
				Else
					Return Nothing
				End If
			End Get
			Set
				SetColumnValue(Columns.AnoCivil, Value)
			End Set
		End Property
		
		
		<XmlIgnore()> _
		Public Property AnoCivilHasValue As Boolean
        Get
	If GetColumnValue(Of Int32?)(Columns.AnoCivil) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.AnoCivil, Nothing)
        Else
            If Value And GetColumnValue(Of Int32?)(Columns.AnoCivil) Is Nothing Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End If
End Set
			End Property
		
		''' <summary>
		''' A null reads as 0.0, the default of Double. Only RendimentoAgregadoHasValue
		''' distinguishes it from a real zero income.
		''' </summary>
		<XmlAttribute("RendimentoAgregado")> _
		Public Property RendimentoAgregado As Double
			Get
				If Not GetColumnValue(Of Double?)(Columns.RendimentoAgregado) Is Nothing Then
					Return GetColumnValue(Of Double?)(Columns.RendimentoAgregado).Value
				Else
					Return Nothing
				End If
			End Get
			Set
				SetColumnValue(Columns.RendimentoAgregado, Value)
			End Set
		End Property
		
		
		''' <summary>
		''' Setting False stores a null; setting True on a null stores 0, and on an existing value
		''' leaves it unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property RendimentoAgregadoHasValue As Boolean
        Get
	If GetColumnValue(Of Double?)(Columns.RendimentoAgregado) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.RendimentoAgregado, Nothing)
        Else
            If Value And GetColumnValue(Of Double?)(Columns.RendimentoAgregado) Is Nothing Then
                SetColumnValue(Columns.RendimentoAgregado, 0)
            End If
        End If
End Set
			End Property
		
		''' <summary>
		''' Same pattern as RendimentoAgregado: a null reads as 0.0, and RendimentoEscalaoHasValue
		''' reports whether a value is stored.
		''' </summary>
		<XmlAttribute("RendimentoEscalao")> _
		Public Property RendimentoEscalao As Double
			Get
				If Not GetColumnValue(Of Double?)(Columns.RendimentoEscalao) Is Nothing Then
					Return GetColumnValue(Of Double?)(Columns.RendimentoEscalao).Value
				Else
					Return Nothing
				End If
			End Get
			Set
				SetColumnValue(Columns.RendimentoEscalao, Value)
			End Set
		End Property
		
		
		<XmlIgnore()> _
		Public Property RendimentoEscalaoHasValue As Boolean
        Get
	If GetColumnValue(Of Double?)(Columns.RendimentoEscalao) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.RendimentoEscalao, Nothing)
        Else
            If Value And GetColumnValue(Of Double?)(Columns.RendimentoEscalao) Is Nothing Then
                SetColumnValue(Columns.RendimentoEscalao, 0)
            End If
        End If
End Set
			End Property
		
		''' <summary>
		''' String columns pass a null straight through to the caller, so they need no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Escalao")> _
		Public Property Escalao As String
			Get
				Return GetColumnValue(Of String)(Columns.Escalao)
			End Get
			Set
				SetColumnValue(Columns.Escalao, Value)
			End Set
		End Property
		
		''' <summary>
		''' A null reads as False, the same as a stored False. RegimeMonoparentalHasValue tells them
		''' apart, and setting that flag to True on a null stores False.
		''' </summary>
		<XmlAttribute("RegimeMonoparental")> _
		Public Property RegimeMonoparental As Boolean
			Get
				If Not GetColumnValue(Of Boolean?)(Columns.RegimeMonoparental) Is Nothing Then
					Return GetColumnValue(Of Boolean?)(Columns.RegimeMonoparental).Value
				Else
					Return Nothing
				End If
			End Get
			Set
				SetColumnValue(Columns.RegimeMonoparental, Value)
			End Set
		End Property
		
		
		<XmlIgnore()> _
		Public Property RegimeMonoparentalHasValue As Boolean
        Get
	If GetColumnValue(Of Boolean?)(Columns.RegimeMonoparental) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.RegimeMonoparental, Nothing)
        Else
            If Value And GetColumnValue(Of Boolean?)(Columns.RegimeMonoparental) Is Nothing Then
                SetColumnValue(Columns.RegimeMonoparental, False)
            End If
        End If
End Set
			End Property
		
		''' <summary>
		''' Same three-state handling as RegimeMonoparental: a null reads as False, and
		''' GravidezHasValue reports whether a value is stored.
		''' </summary>
		<XmlAttribute("Gravidez")> _
		Public Property Gravidez As Boolean
			Get
				If Not GetColumnValue(Of Boolean?)(Columns.Gravidez) Is Nothing Then
					Return GetColumnValue(Of Boolean?)(Columns.Gravidez).Value
				Else
					Return Nothing
				End If
			End Get
			Set
				SetColumnValue(Columns.Gravidez, Value)
			End Set
		End Property
		
		
		<XmlIgnore()> _
		Public Property GravidezHasValue As Boolean
        Get
	If GetColumnValue(Of Boolean?)(Columns.Gravidez) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.Gravidez, Nothing)
        Else
            If Value And GetColumnValue(Of Boolean?)(Columns.Gravidez) Is Nothing Then
                SetColumnValue(Columns.Gravidez, False)
            End If
        End If
End Set
			End Property
		
		''' <summary>
		''' A null CreatedOn reads as the fixed fallback date built in the getter, not as DateTime's
		''' own default. Setting CreatedOnHasValue to True on a null stores that same date, so the
		''' getter and the flag stay consistent.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
					Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).Value
				Else
					Return New System.DateTime(1900, 1, 1)
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
        Get
	If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.CreatedOn, Nothing)
        Else
            If Value And GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
            End If
        End If
End Set
			End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		
		''' <summary>
		''' Same handling as CreatedOn: a null reads as the same fixed fallback date, and
		''' ModifiedOnHasValue stores it when set to True on a null.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
					Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).Value
				Else
					Return New System.DateTime(1900, 1, 1)
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
        Get
	If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then Return False Else Return True
End Get
      Set

        If Not Value Then
            SetColumnValue(Columns.ModifiedOn, Nothing)
        Else
            If Value And GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
            End If
        End If
End Set
			End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		
	#End Region
	
		
	#Region "ForeignKey Properties"
	
	#End Region
	
	
	#Region "Many To Many Helpers"
	
	#End Region
		
	#Region "ObjectDataSource support"
	
	
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		
		Public Shared Sub Insert(varFk_Pessoal As Integer,varAnoCivil As Integer,varRendimentoAgregado As Double,varRendimentoEscalao As Double,varEscalao As String,varRegimeMonoparental As Boolean,varGravidez As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' Every typed argument is written, so this path never leaves a nullable column null: a
			' 0, False or fallback date argument is stored as given. The primary key is not set,
			' which leaves it to the identity column.
			Dim item As PessoalSubsidioFamiliar = New PessoalSubsidioFamiliar()
			
			item.Fk_Pessoal = varFk_Pessoal
			
			item.AnoCivil = varAnoCivil
			
			item.RendimentoAgregado = varRendimentoAgregado
			
			item.RendimentoEscalao = varRendimentoEscalao
			
			item.Escalao = varEscalao
			
			item.RegimeMonoparental = varRegimeMonoparental
			
			item.Gravidez = varGravidez
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		
	
			' Outside a web request, the thread's current principal supplies the user name that is
			' passed to Save.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_PessoalSubsidioFamiliar As Integer,varFk_Pessoal As Integer,varAnoCivil As Integer,varRendimentoAgregado As Double,varRendimentoEscalao As Double,varEscalao As String,varRegimeMonoparental As Boolean,varGravidez As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' Builds a fresh record instead of loading the row, so every column is overwritten
			' with the arguments, including the Created fields.
			Dim item As PessoalSubsidioFamiliar = New PessoalSubsidioFamiliar()
			
				item.Pk_PessoalSubsidioFamiliar = varPk_PessoalSubsidioFamiliar
			
				item.Fk_Pessoal = varFk_Pessoal
			
				item.AnoCivil = varAnoCivil
			
				item.RendimentoAgregado = varRendimentoAgregado
			
				item.RendimentoEscalao = varRendimentoEscalao
			
				item.Escalao = varEscalao
			
				item.RegimeMonoparental = varRegimeMonoparental
			
				item.Gravidez = varGravidez
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' Without this step the record would still be marked new by the constructor, and Save
			' would insert a row instead of updating the one with the given key.
			item.IsNew = False
			
			If (System.Web.HttpContext.Current IsNot Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region
	
	#Region "Typed Columns"
	
		''' <summary>
		''' These accessors read Schema.Columns by position, so each index must follow the add order
		''' in GetTableSchema. For example, index 5 is Escalao, the sixth column added.
		''' </summary>
		Public Shared ReadOnly Property Pk_PessoalSubsidioFamiliarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property RendimentoAgregadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property RendimentoEscalaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property RegimeMonoparentalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property GravidezColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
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
		
	#End Region
	
End Class

End Namespace
