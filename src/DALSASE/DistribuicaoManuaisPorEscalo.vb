' Maps rows of the ME_DistribuicaoManuaisPorEscaloes table in the dbo schema onto SubSonic
' ActiveRecord objects with fifteen columns: an auto-increment integer key, the integers FK_Manual
' and AnoLectivo, six nullable Boolean Escalao flags, and three date and three name audit columns.
' Every constructor first runs SetSQLProps, which builds the shared table schema once and
' registers it with the named provider. After that, the typed properties read and write column
' values through the name strings in the Columns structure, and the Typed Columns properties fetch
' schema columns by position. The shared Insert and Update helpers fill a fresh object from their
' parameters and save it under the current user's name.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	''' <summary>
	''' ActiveRecord class which wraps the ME_DistribuicaoManuaisPorEscaloes table.
	''' </summary>
	<Serializable()> _
	Public Class DistribuicaoManuaisPorEscalo
		Inherits ActiveRecord(Of DistribuicaoManuaisPorEscalo)
		''' <summary>
		''' Creates an unsaved record in three steps: prepare the schema, apply code-level defaults,
		''' then mark the object new so that a later Save inserts a row instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults True, ForceDefaults takes the place of the SetDefaults step
		''' used by the parameterless constructor. With False, no defaults step runs at all and the
		''' columns start unset. The object is marked new either way.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Wraps the base SetDefaults so that the parameterless constructor and both loading
		''' constructors share one defaults step.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. Unlike the two creating constructors, it
		''' does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by matching one column against a value. The strings in Columns, such as
		''' Columns.AnoLectivo, are the database column names that suit columnName.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this before defaults or loading, so the shared schema exists
		''' before any column value is touched.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Builds the schema on demand, so shared callers such as CreateQuery and the Typed
				' Columns properties work even when no instance has been constructed yet.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema()	
			' The IsSchemaInitialized check means the schema is built and registered once for the
			' type, not on every constructor call.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("ME_DistribuicaoManuaisPorEscaloes", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_DistribuicaoManuaisPorEscaloes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_DistribuicaoManuaisPorEscaloes.ColumnName = "PK_DistribuicaoManuaisPorEscaloes"
				colvarPk_DistribuicaoManuaisPorEscaloes.DataType = DbType.Int32
				colvarPk_DistribuicaoManuaisPorEscaloes.MaxLength = 0
				' The database generates this key, which is why Insert never assigns it and only
				' Update takes it as a parameter.
				colvarPk_DistribuicaoManuaisPorEscaloes.AutoIncrement = True
				colvarPk_DistribuicaoManuaisPorEscaloes.IsNullable = false
				colvarPk_DistribuicaoManuaisPorEscaloes.IsPrimaryKey = true
				colvarPk_DistribuicaoManuaisPorEscaloes.IsForeignKey = false
				colvarPk_DistribuicaoManuaisPorEscaloes.IsReadOnly = false
				
				' Columns are added in a fixed order, and the Typed Columns properties read them
				' back by position. Adding, removing or reordering a column here shifts those
				' indexes.
				schema.Columns.Add(colvarPk_DistribuicaoManuaisPorEscaloes)
				
				Dim colvarFk_Manual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Manual.ColumnName = "FK_Manual"
				colvarFk_Manual.DataType = DbType.Int32
				colvarFk_Manual.MaxLength = 0
				colvarFk_Manual.AutoIncrement = False
				' Every column after the key is nullable. The matching properties turn a database
				' null into 0, False or 1 January 1900, and a HasValue property exposes the null
				' state for each non-string column.
				colvarFk_Manual.IsNullable = True
				colvarFk_Manual.IsPrimaryKey = False
				colvarFk_Manual.IsForeignKey = False
				colvarFk_Manual.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Manual)
				
				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				
				schema.Columns.Add(colvarAnoLectivo)
				
				Dim colvarEscalaoA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalaoA.ColumnName = "EscalaoA"
				colvarEscalaoA.DataType = DbType.Boolean
				colvarEscalaoA.MaxLength = 0
				colvarEscalaoA.AutoIncrement = False
				colvarEscalaoA.IsNullable = True
				colvarEscalaoA.IsPrimaryKey = False
				colvarEscalaoA.IsForeignKey = False
				colvarEscalaoA.IsReadOnly = False
				
				schema.Columns.Add(colvarEscalaoA)
				
				Dim colvarEscalaoB As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalaoB.ColumnName = "EscalaoB"
				colvarEscalaoB.DataType = DbType.Boolean
				colvarEscalaoB.MaxLength = 0
				colvarEscalaoB.AutoIncrement = False
				colvarEscalaoB.IsNullable = True
				colvarEscalaoB.IsPrimaryKey = False
				colvarEscalaoB.IsForeignKey = False
				colvarEscalaoB.IsReadOnly = False
				
				schema.Columns.Add(colvarEscalaoB)
				
				Dim colvarEscalaoPOPHA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalaoPOPHA.ColumnName = "EscalaoPOPHA"
				colvarEscalaoPOPHA.DataType = DbType.Boolean
				colvarEscalaoPOPHA.MaxLength = 0
				colvarEscalaoPOPHA.AutoIncrement = False
				colvarEscalaoPOPHA.IsNullable = True
				colvarEscalaoPOPHA.IsPrimaryKey = False
				colvarEscalaoPOPHA.IsForeignKey = False
				colvarEscalaoPOPHA.IsReadOnly = False
				
				schema.Columns.Add(colvarEscalaoPOPHA)
				
				Dim colvarEscalaoPOPHB As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalaoPOPHB.ColumnName = "EscalaoPOPHB"
				colvarEscalaoPOPHB.DataType = DbType.Boolean
				colvarEscalaoPOPHB.MaxLength = 0
				colvarEscalaoPOPHB.AutoIncrement = False
				colvarEscalaoPOPHB.IsNullable = True
				colvarEscalaoPOPHB.IsPrimaryKey = False
				colvarEscalaoPOPHB.IsForeignKey = False
				colvarEscalaoPOPHB.IsReadOnly = False
				
				schema.Columns.Add(colvarEscalaoPOPHB)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' Each of the three name columns is an ANSI string of at most 250 characters.
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				
				schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarDeletedBy)
				
				' EscalaoC and EscalaoPOPHC are added after the audit columns, so they sit at
				' positions 13 and 14 rather than beside the other Escalao flags.
				Dim colvarEscalaoC As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalaoC.ColumnName = "EscalaoC"
				colvarEscalaoC.DataType = DbType.Boolean
				colvarEscalaoC.MaxLength = 0
				colvarEscalaoC.AutoIncrement = False
				colvarEscalaoC.IsNullable = True
				colvarEscalaoC.IsPrimaryKey = False
				colvarEscalaoC.IsForeignKey = False
				colvarEscalaoC.IsReadOnly = False
				
				schema.Columns.Add(colvarEscalaoC)
				
				Dim colvarEscalaoPOPHC As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEscalaoPOPHC.ColumnName = "EscalaoPOPHC"
				colvarEscalaoPOPHC.DataType = DbType.Boolean
				colvarEscalaoPOPHC.MaxLength = 0
				colvarEscalaoPOPHC.AutoIncrement = False
				colvarEscalaoPOPHC.IsNullable = True
				colvarEscalaoPOPHC.IsPrimaryKey = False
				colvarEscalaoPOPHC.IsForeignKey = False
				colvarEscalaoPOPHC.IsReadOnly = False
				
				schema.Columns.Add(colvarEscalaoPOPHC)
				
				' Once BaseSchema is assigned, the Schema property returns this table instead of
				' calling SetSQLProps again.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("ME_DistribuicaoManuaisPorEscaloes",schema)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
			' Goes through the Schema property, so calling this before any instance exists still
			' builds the schema first.
			Return New Query(Schema)
		End Function
		
				
		#Region "Props"
		  
		''' <summary>
		''' The key column is not nullable, so it is read as a plain Integer and has no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Pk_DistribuicaoManuaisPorEscaloes")> _
		Public Property Pk_DistribuicaoManuaisPorEscaloes As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_DistribuicaoManuaisPorEscaloes)
			End Get
			
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_DistribuicaoManuaisPorEscaloes, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Manual")> _
		Public Property Fk_Manual As Integer 
			Get
				' A null FK_Manual reads as 0, so a stored 0 cannot be told apart from null here.
				' Check Fk_ManualHasValue when the difference matters.
				Dim data As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Manual)
				If Not data.HasValue Then Return 0 Else Return data.Value
			End Get
			
			Set(ByVal value As Integer )
				' Assigning any Integer, 0 included, stores a non-null value, after which
				' Fk_ManualHasValue reads True.
				SetColumnValue(Columns.Fk_Manual, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ManualHasValue() As Boolean
			Get
				' True when the stored value is not null, which the getter above hides by
				' returning 0.
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Manual) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Setting False writes null. Setting True writes 0 only when the column is null
				' and otherwise keeps the current value. Example: with FK_Manual at 42, True
				' leaves 42, while False clears it and Fk_Manual then reads 0.
				Dim isNull As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Manual) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.Fk_Manual, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.Fk_Manual, CType(0, Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo As Integer 
			Get
				Dim data As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				' Uses the same null mapping as Fk_Manual: a null AnoLectivo reads as 0.
				If Not data.HasValue Then Return 0 Else Return data.Value
			End Get
			
			Set(ByVal value As Integer )
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Follows the same rule as Fk_ManualHasValue: True fills a null with 0, and False
				' clears any value to null.
				Dim isNull As Boolean = GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.AnoLectivo, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.AnoLectivo, CType(0, Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("EscalaoA")> _
		Public Property EscalaoA As Boolean 
			Get
				Dim data As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoA)
				' A null EscalaoA reads as False, exactly like a stored False. EscalaoAHasValue is
				' the only way to tell the two apart.
				If Not data.HasValue Then Return False Else Return data.Value
			End Get
			
			Set(ByVal value As Boolean )
				SetColumnValue(Columns.EscalaoA, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EscalaoAHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoA) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' True on a null flag stores False, so the flag gains a value without being
				' switched on. True on a flag that already has a value changes nothing.
				Dim isNull As Boolean = GetColumnValue(Of Boolean?)(Columns.EscalaoA) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.EscalaoA, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.EscalaoA, CType(False, Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("EscalaoB")> _
		Public Property EscalaoB As Boolean 
			Get
				Dim data As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoB)
				' Follows the EscalaoA pattern: null reads as False, and EscalaoBHasValue reports
				' whether a value is stored.
				If Not data.HasValue Then Return False Else Return data.Value
			End Get
			
			Set(ByVal value As Boolean )
				SetColumnValue(Columns.EscalaoB, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EscalaoBHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoB) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Same rule as EscalaoAHasValue: True turns a null into False, and False turns any
				' value into null.
				Dim isNull As Boolean = GetColumnValue(Of Boolean?)(Columns.EscalaoB) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.EscalaoB, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.EscalaoB, CType(False, Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("EscalaoPOPHA")> _
		Public Property EscalaoPOPHA As Boolean 
			Get
				Dim data As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoPOPHA)
				' Null reads as False here too. Use EscalaoPOPHAHasValue to tell null from False.
				If Not data.HasValue Then Return False Else Return data.Value
			End Get
			
			Set(ByVal value As Boolean )
				SetColumnValue(Columns.EscalaoPOPHA, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EscalaoPOPHAHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoPOPHA) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' True on a null stores False, and False clears the flag to null.
				Dim isNull As Boolean = GetColumnValue(Of Boolean?)(Columns.EscalaoPOPHA) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.EscalaoPOPHA, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.EscalaoPOPHA, CType(False, Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("EscalaoPOPHB")> _
		Public Property EscalaoPOPHB As Boolean 
			Get
				Dim data As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoPOPHB)
				' Same null-to-False mapping as the other Escalao flags.
				If Not data.HasValue Then Return False Else Return data.Value
			End Get
			
			Set(ByVal value As Boolean )
				SetColumnValue(Columns.EscalaoPOPHB, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EscalaoPOPHBHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoPOPHB) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Same fill and clear rule as the other Escalao HasValue setters.
				Dim isNull As Boolean = GetColumnValue(Of Boolean?)(Columns.EscalaoPOPHB) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.EscalaoPOPHB, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.EscalaoPOPHB, CType(False, Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date 
			Get
				Dim data As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				' A null CreatedOn reads as 1 January 1900. Code that compares dates must treat
				' that value as unset or check CreatedOnHasValue instead.
				If Not data.HasValue Then Return New Date(1900, 1, 1) Else Return data.Value
			End Get
			
			Set(ByVal value As Date )
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim isNull As Boolean =GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And isNull Then
					' Turning HasValue on for a null date stores 1 January 1900, the same value
					' the getter already returns for null. CreatedOn therefore reads the same
					' before and after, but CreatedOnHasValue changes to True.
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
			Get
				' String columns have no HasValue companion. The getter applies no default
				' mapping, so a null column yields whatever GetColumnValue returns for it.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			
			Set(ByVal value As String )
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date 
			Get
				Dim data As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				' Uses the same 1 January 1900 value for null as CreatedOn.
				If Not data.HasValue Then Return New Date(1900, 1, 1) Else Return data.Value
			End Get
			
			Set(ByVal value As Date )
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim isNull As Boolean =GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing 
				
				If Not value Then
				  ' False clears ModifiedOn to null, and the getter then reports 1 January 1900.
				  SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
			Get
				' Like CreatedBy, no mapping is applied to a null value.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			
			Set(ByVal value As String )
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As Date 
			Get
				Dim data As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
				' Uses the same 1 January 1900 value for null as the other two dates.
				If Not data.HasValue Then Return New Date(1900, 1, 1) Else Return data.Value
			End Get
			
			Set(ByVal value As Date )
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim isNull As Boolean =GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And isNull Then
					' As with CreatedOnHasValue, True on a null stores 1 January 1900, and an
					' existing date is left unchanged.
					SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String 
			Get
				' Like the other two name columns, this has no HasValue companion and no null
				' mapping.
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			
			Set(ByVal value As String )
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		<XmlAttribute("EscalaoC")> _
		Public Property EscalaoC As Boolean 
			Get
				Dim data As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoC)
				' Null reads as False, the same as for the other Escalao flags.
				If Not data.HasValue Then Return False Else Return data.Value
			End Get
			
			Set(ByVal value As Boolean )
				SetColumnValue(Columns.EscalaoC, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EscalaoCHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoC) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' True on a null stores False, and False clears EscalaoC to null.
				Dim isNull As Boolean = GetColumnValue(Of Boolean?)(Columns.EscalaoC) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.EscalaoC, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.EscalaoC, CType(False, Boolean))
				End If
			End Set
		End Property
		
		<XmlAttribute("EscalaoPOPHC")> _
		Public Property EscalaoPOPHC As Boolean 
			Get
				Dim data As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoPOPHC)
				' Null reads as False, and EscalaoPOPHCHasValue tells the two apart.
				If Not data.HasValue Then Return False Else Return data.Value
			End Get
			
			Set(ByVal value As Boolean )
				SetColumnValue(Columns.EscalaoPOPHC, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EscalaoPOPHCHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoPOPHC) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' Follows the same fill and clear rule as every other Boolean HasValue setter
				' here.
				Dim isNull As Boolean = GetColumnValue(Of Boolean?)(Columns.EscalaoPOPHC) Is Nothing 
				
				If Not value Then
				  SetColumnValue(Columns.EscalaoPOPHC, Nothing)
				ElseIf value And isNull Then
					SetColumnValue(Columns.EscalaoPOPHC, CType(False, Boolean))
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Manual As Integer, ByVal varAnoLectivo As Integer, ByVal varEscalaoA As Boolean, ByVal varEscalaoB As Boolean, ByVal varEscalaoPOPHA As Boolean, ByVal varEscalaoPOPHB As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varEscalaoC As Boolean, ByVal varEscalaoPOPHC As Boolean)
			' The parameterless constructor applies defaults and marks the item new, so Save
			' inserts a row and the database assigns the key.
			Dim item As DistribuicaoManuaisPorEscalo = New DistribuicaoManuaisPorEscalo()
			' Every non-key column is assigned through its typed property, so a row inserted here
			' never has null in any of them. For example, passing False for varEscalaoC stores
			' False, and EscalaoCHasValue then reads True.
			item.Fk_Manual = varFk_Manual
			item.AnoLectivo = varAnoLectivo
			item.EscalaoA = varEscalaoA
			item.EscalaoB = varEscalaoB
			item.EscalaoPOPHA = varEscalaoPOPHA
			item.EscalaoPOPHB = varEscalaoPOPHB
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.EscalaoC = varEscalaoC
			item.EscalaoPOPHC = varEscalaoPOPHC
			
			' Inside a web request, the request user's name is passed to Save. Outside one, the
			' current thread principal's name is used instead.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_DistribuicaoManuaisPorEscaloes As Integer, ByVal varFk_Manual As Integer, ByVal varAnoLectivo As Integer, ByVal varEscalaoA As Boolean, ByVal varEscalaoB As Boolean, ByVal varEscalaoPOPHA As Boolean, ByVal varEscalaoPOPHB As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varEscalaoC As Boolean, ByVal varEscalaoPOPHC As Boolean)
			' The existing row is not loaded first. All fifteen values come from the parameters,
			' so every column, including CreatedOn and CreatedBy, is overwritten with whatever the
			' caller passes.
			Dim item As DistribuicaoManuaisPorEscalo = New DistribuicaoManuaisPorEscalo()
			item.Pk_DistribuicaoManuaisPorEscaloes = varPk_DistribuicaoManuaisPorEscaloes
			item.Fk_Manual = varFk_Manual
			item.AnoLectivo = varAnoLectivo
			item.EscalaoA = varEscalaoA
			item.EscalaoB = varEscalaoB
			item.EscalaoPOPHA = varEscalaoPOPHA
			item.EscalaoPOPHB = varEscalaoPOPHB
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.EscalaoC = varEscalaoC
			item.EscalaoPOPHC = varEscalaoPOPHC
			' The constructor marked the item new. Clearing IsNew makes Save update the row
			' identified by varPk_DistribuicaoManuaisPorEscaloes instead of inserting a copy of
			' it.
			item.IsNew = False
			
			' Chooses the user name the same way Insert does: the web request user if there is
			' one, otherwise the thread principal.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_DistribuicaoManuaisPorEscaloesColumn() As TableSchema.TableColumn
			Get
				' Positions here mirror the order of the schema.Columns.Add calls in
				' GetTableSchema, with the key at index 0.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ManualColumn() As TableSchema.TableColumn
			Get
				' Index 1 is FK_Manual, the second column added in GetTableSchema.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoPOPHAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoPOPHBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 7 is CreatedOn because the six integer and flag columns added before it
				' occupy indexes 1 through 6.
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
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				' Index 11 is DeletedOn, which follows the CreatedOn, CreatedBy, ModifiedOn and
				' ModifiedBy entries at indexes 7 to 10.
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoCColumn() As TableSchema.TableColumn
			Get
				' EscalaoC is at 13, not next to EscalaoB, because GetTableSchema adds it after
				' DeletedBy.
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscalaoPOPHCColumn() As TableSchema.TableColumn
			Get
				' Index 14 is the last column. A new column appended in GetTableSchema would take
				' index 15.
				Return Schema.Columns(14)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used as keys by every GetColumnValue and SetColumnValue
		''' call above. Each string must be spelled exactly as the ColumnName set in GetTableSchema;
		''' for example, the Fk_Manual property passes the string FK_Manual, not its own name.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and x fills that
			''' requirement.
			''' </summary>
			Dim x as Integer
			''' <summary>
			''' These are Shared fields, so every instance and every property reads the same single
			''' set of names.
			''' </summary>
			Public Shared Pk_DistribuicaoManuaisPorEscaloes As String = "PK_DistribuicaoManuaisPorEscaloes"
			Public Shared Fk_Manual As String = "FK_Manual"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared EscalaoA As String = "EscalaoA"
			Public Shared EscalaoB As String = "EscalaoB"
			Public Shared EscalaoPOPHA As String = "EscalaoPOPHA"
			Public Shared EscalaoPOPHB As String = "EscalaoPOPHB"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public Shared EscalaoC As String = "EscalaoC"
			Public Shared EscalaoPOPHC As String = "EscalaoPOPHC"
		End Structure
		#End Region
		
	End Class
End Namespace
