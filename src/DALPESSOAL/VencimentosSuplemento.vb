' Maps one row of the VencimentosSuplementos table in the dbo schema onto a SubSonic ActiveRecord,
' so callers can load, edit and save rows through typed properties. GetTableSchema builds the
' column definition once, keeps it in the shared BaseSchema and registers it with the data
' provider. Every constructor and the Schema property reach that step first, so instances, queries
' and typed column lookups all share one definition. Each property reads and writes through
' GetColumnValue and SetColumnValue using the names in the Columns structure, and nullable columns
' get a paired HasValue property because the plain getter cannot show null. The shared Insert and
' Update methods fill a fresh instance from arguments and save it under the current web or thread
' user name.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web
Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Class Tabela: VencimentosSuplemento
    ''' Data: 15/02/2015 15:52:37
    ''' Nota: Esta tabela 錼tamb閙 utilizada para caucularo valor de falta de suplementos.
	''' </summary>
    <Serializable()>
	Public Class VencimentosSuplemento
		Inherits ActiveRecord(Of VencimentosSuplemento)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record in a fixed order: schema first, so defaults and column access
		''' have a table definition, then the schema defaults, then MarkNew so that Save inserts a
		''' row instead of updating one.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With True, ForceDefaults applies the defaults; with False no defaults are applied at
		''' all, unlike the parameterless constructor. In both cases the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Used by the parameterless and loading constructors; in the loading ones it runs before
		''' the load, so column values read from the database overwrite the defaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key equals keyID; the record is not marked new here, so a
		''' later Save updates that row.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row matching one column equality; columnName is expected to be one of the
		''' names held in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Only delegates to GetTableSchema, which does nothing after its first run, so calling it
		''' from every constructor costs little.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema on first use if no constructor has run yet, which lets shared members
		''' such as CreateQuery and the typed column properties work without an instance.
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
			' The guard stops the column collection from being rebuilt and registered again on
			' each construction.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosSuplementos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkVencimentoSuplemento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkVencimentoSuplemento.ColumnName = "PK_VencimentoSuplemento"
				colvarPkVencimentoSuplemento.DataType = DbType.Int32
				colvarPkVencimentoSuplemento.MaxLength = 0
				colvarPkVencimentoSuplemento.AutoIncrement = true
				colvarPkVencimentoSuplemento.IsNullable = false
				colvarPkVencimentoSuplemento.IsPrimaryKey = true
				colvarPkVencimentoSuplemento.IsForeignKey = false
				colvarPkVencimentoSuplemento.IsReadOnly = false
				schema.Columns.Add(colvarPkVencimentoSuplemento)
				
				' Declared as a plain nullable integer with IsForeignKey false, so this schema
				' defines no relation to another table for it; the same holds for
				' FK_TipoSuplemento.
				Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkVencimento.ColumnName = "FK_Vencimento"
				colvarFkVencimento.DataType = DbType.Int32
				colvarFkVencimento.MaxLength = 0
				colvarFkVencimento.AutoIncrement = false
				colvarFkVencimento.IsNullable = true
				colvarFkVencimento.IsPrimaryKey = false
				colvarFkVencimento.IsForeignKey = false
				colvarFkVencimento.IsReadOnly = false
				schema.Columns.Add(colvarFkVencimento)
				
				Dim colvarFkTipoSuplemento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkTipoSuplemento.ColumnName = "FK_TipoSuplemento"
				colvarFkTipoSuplemento.DataType = DbType.Int32
				colvarFkTipoSuplemento.MaxLength = 0
				colvarFkTipoSuplemento.AutoIncrement = false
				colvarFkTipoSuplemento.IsNullable = true
				colvarFkTipoSuplemento.IsPrimaryKey = false
				colvarFkTipoSuplemento.IsForeignKey = false
				colvarFkTipoSuplemento.IsReadOnly = false
				schema.Columns.Add(colvarFkTipoSuplemento)
				
				' All amount columns are nullable Double, which is why their properties read them
				' as Nullable(Of Double).
				Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = false
				colvarValor.IsNullable = true
				colvarValor.IsPrimaryKey = false
				colvarValor.IsForeignKey = false
				colvarValor.IsReadOnly = false
				schema.Columns.Add(colvarValor)
				
				Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorFixo.ColumnName = "ValorFixo"
				colvarValorFixo.DataType = DbType.Double
				colvarValorFixo.MaxLength = 0
				colvarValorFixo.AutoIncrement = false
				colvarValorFixo.IsNullable = true
				colvarValorFixo.IsPrimaryKey = false
				colvarValorFixo.IsForeignKey = false
				colvarValorFixo.IsReadOnly = false
				schema.Columns.Add(colvarValorFixo)
				
				Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = false
				colvarValorFixoR.IsNullable = true
				colvarValorFixoR.IsPrimaryKey = false
				colvarValorFixoR.IsForeignKey = false
				colvarValorFixoR.IsReadOnly = false
				schema.Columns.Add(colvarValorFixoR)
				
				' Audit columns: the dates are nullable DateTime and the user names are AnsiString
				' limited to 255 characters.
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
				colvarCreatedBy.MaxLength = 255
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
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarValorBaseSuplemento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorBaseSuplemento.ColumnName = "ValorBaseSuplemento"
				colvarValorBaseSuplemento.DataType = DbType.Double
				colvarValorBaseSuplemento.MaxLength = 0
				colvarValorBaseSuplemento.AutoIncrement = false
				colvarValorBaseSuplemento.IsNullable = true
				colvarValorBaseSuplemento.IsPrimaryKey = false
				colvarValorBaseSuplemento.IsForeignKey = false
				colvarValorBaseSuplemento.IsReadOnly = false
				schema.Columns.Add(colvarValorBaseSuplemento)
				
				Dim colvarDiasDeFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiasDeFaltas.ColumnName = "DiasDeFaltas"
				colvarDiasDeFaltas.DataType = DbType.Double
				colvarDiasDeFaltas.MaxLength = 0
				colvarDiasDeFaltas.AutoIncrement = false
				colvarDiasDeFaltas.IsNullable = true
				colvarDiasDeFaltas.IsPrimaryKey = false
				colvarDiasDeFaltas.IsForeignKey = false
				colvarDiasDeFaltas.IsReadOnly = false
				schema.Columns.Add(colvarDiasDeFaltas)
				
				Dim colvarValorTotalFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorTotalFaltas.ColumnName = "ValorTotalFaltas"
				colvarValorTotalFaltas.DataType = DbType.Double
				colvarValorTotalFaltas.MaxLength = 0
				colvarValorTotalFaltas.AutoIncrement = false
				colvarValorTotalFaltas.IsNullable = true
				colvarValorTotalFaltas.IsPrimaryKey = false
				colvarValorTotalFaltas.IsForeignKey = false
				colvarValorTotalFaltas.IsReadOnly = false
				schema.Columns.Add(colvarValorTotalFaltas)
				
				' BaseSchema is set before registration, so from here on the Schema property
				' returns this definition without rebuilding it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosSuplementos",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a SubSonic Query bound to this table through Schema, which builds the schema
		''' first if no instance has done so.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The key is read as a plain Integer; Insert leaves it to the database, while Update and
		''' the loading constructor supply it.
		''' </summary>
		<XmlAttribute("Pk_VencimentoSuplemento")> _
		Public Property Pk_VencimentoSuplemento() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoSuplemento)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoSuplemento, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' A null column comes back as Nothing, and returning Nothing from an Integer
				' function yields 0, so null and 0 read the same here; Fk_VencimentoHasValue tells
				' them apart.
				Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
				If Not temp Is Nothing Then
					Return CType(temp, Integer)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter is True exactly when the column is not null. The setter clears the column to
		''' null on False and, on True, writes 0 only when the column is null now. Example: null
		''' then True gives 0; 7 then True stays 7.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim valueSet As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
				If value = false Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' Same reading rule as Fk_Vencimento: a null FK_TipoSuplemento reads as 0.
		''' </summary>
		<XmlAttribute("Fk_TipoSuplemento")> _
		Public Property Fk_TipoSuplemento() As Integer
			Get
				Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoSuplemento)
				If Not temp Is Nothing Then
					Return CType(temp, Integer)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TipoSuplemento, value)
			End Set
		End Property
		
		''' <summary>
		''' Same rules as Fk_VencimentoHasValue, applied to FK_TipoSuplemento.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_TipoSuplementoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoSuplemento) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim valueSet As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoSuplemento)
				If value = false Then
					SetColumnValue(Columns.Fk_TipoSuplemento, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.Fk_TipoSuplemento, 0)
				End If
			End Set
		End Property
			
		<XmlAttribute("Valor")> _
		Public Property Valor() As Double
			Get
				' For a Double return, Nothing becomes 0.0, so a null Valor reads as 0 and only
				' ValorHasValue shows whether a value is stored.
				Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If Not temp Is Nothing Then
					Return CType(temp, Double)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Valor) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a null Valor stores 0; setting False stores null; setting True
				' on an existing value changes nothing.
				Dim valueSet As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If value = false Then
					SetColumnValue(Columns.Valor, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.Valor, 0)
				End If
			End Set
		End Property
			
		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo() As Double
			Get
				' A null ValorFixo reads as 0, as with Valor; ValorFixoR below follows the same
				' rule.
				Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
				If Not temp Is Nothing Then
					Return CType(temp, Double)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim valueSet As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
				If value = false Then
					SetColumnValue(Columns.ValorFixo, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.ValorFixo, 0)
				End If
			End Set
		End Property
			
		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR() As Double
			Get
				Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
				If Not temp Is Nothing Then
					Return CType(temp, Double)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoRHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim valueSet As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
				If value = false Then
					SetColumnValue(Columns.ValorFixoR, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.ValorFixoR, 0)
				End If
			End Set
		End Property
			
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null CreatedOn reads as a fixed DateTime built here rather than
				' DateTime.MinValue, so code comparing dates must check CreatedOnHasValue to know
				' whether that value is really stored.
				Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not temp Is Nothing Then
					Return CType(temp, DateTime)
				Else
					Return new DateTime(1900,1,1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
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
				Dim valueSet As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If value = false Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And valueSet Is Nothing Then
					' Setting True on a null column writes the same fixed DateTime the getter
					' returns for null, so the getter result stays the same and only HasValue
					' changes.
					SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
			
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Strings are reference types, so a null column returns Nothing directly and no
				' HasValue pair is needed.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Same fixed-DateTime rule for null as CreatedOn.
				Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not temp Is Nothing Then
					Return CType(temp, DateTime)
				Else
					Return new DateTime(1900,1,1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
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
				Dim valueSet As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = false Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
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
		
		<XmlAttribute("ValorBaseSuplemento")> _
		Public Property ValorBaseSuplemento() As Double
			Get
				' A null ValorBaseSuplemento reads as 0; DiasDeFaltas and ValorTotalFaltas below
				' behave the same way.
				Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.ValorBaseSuplemento)
				If Not temp Is Nothing Then
					Return CType(temp, Double)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorBaseSuplemento, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorBaseSuplementoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ValorBaseSuplemento) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim valueSet As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorBaseSuplemento)
				If value = false Then
					SetColumnValue(Columns.ValorBaseSuplemento, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.ValorBaseSuplemento, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("DiasDeFaltas")> _
		Public Property DiasDeFaltas() As Double
			Get
				' Stored as a Double, so fractional day counts such as 0.5 are kept as given.
				Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.DiasDeFaltas)
				If Not temp Is Nothing Then
					Return CType(temp, Double)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.DiasDeFaltas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DiasDeFaltasHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.DiasDeFaltas) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim valueSet As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DiasDeFaltas)
				If value = false Then
					SetColumnValue(Columns.DiasDeFaltas, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.DiasDeFaltas, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorTotalFaltas")> _
		Public Property ValorTotalFaltas() As Double
			Get
				Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalFaltas)
				If Not temp Is Nothing Then
					Return CType(temp, Double)
				Else
					Return Nothing
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorTotalFaltas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorTotalFaltasHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalFaltas) Is Nothing Then
					 Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim valueSet As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalFaltas)
				If value = false Then
					SetColumnValue(Columns.ValorTotalFaltas, Nothing)
				ElseIf value And valueSet Is Nothing Then
					SetColumnValue(Columns.ValorTotalFaltas, 0)
				End If
			End Set
		End Property
			
		#End Region
		
		
		#Region "Methods"
		
		''' <summary>
		''' Every column except the key is assigned, so numeric columns can never be saved as null
		''' through this method: an Integer or Double argument of Nothing arrives as 0. String
		''' arguments of Nothing do leave their columns null.
		''' </summary>
		Public Shared Sub Insert(varFk_Vencimento As Integer,varFk_TipoSuplemento As Integer,varValor As Double,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varValorBaseSuplemento As Double,varDiasDeFaltas As Double,varValorTotalFaltas As Double)
			Dim item As New VencimentosSuplemento()
			
			item.Fk_Vencimento = varFk_Vencimento
			
			item.Fk_TipoSuplemento = varFk_TipoSuplemento
			
			item.Valor = varValor
			
			item.ValorFixo = varValorFixo
			
			item.ValorFixoR = varValorFixoR
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.ValorBaseSuplemento = varValorBaseSuplemento
			
			item.DiasDeFaltas = varDiasDeFaltas
			
			item.ValorTotalFaltas = varValorTotalFaltas
			
			' Saves under the request user name when a web context exists, otherwise under the
			' current thread principal name; either path needs a principal with an Identity to be
			' present.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End IF
		End Sub
		
		''' <summary>
		''' Fills an unloaded instance with every column, key included, and saves it as an existing
		''' row, so all stored columns, CreatedOn and CreatedBy among them, are overwritten by the
		''' arguments.
		''' </summary>
		Public Shared Sub Update(varPk_VencimentoSuplemento As Integer,varFk_Vencimento As Integer,varFk_TipoSuplemento As Integer,varValor As Double,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varValorBaseSuplemento As Double,varDiasDeFaltas As Double,varValorTotalFaltas As Double)
			Dim item As New VencimentosSuplemento()
			
				item.Pk_VencimentoSuplemento = varPk_VencimentoSuplemento
				
				item.Fk_Vencimento = varFk_Vencimento
				
				item.Fk_TipoSuplemento = varFk_TipoSuplemento
				
				item.Valor = varValor
				
				item.ValorFixo = varValorFixo
				
				item.ValorFixoR = varValorFixoR
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.ValorBaseSuplemento = varValorBaseSuplemento
				
				item.DiasDeFaltas = varDiasDeFaltas
				
				item.ValorTotalFaltas = varValorTotalFaltas
				
			' Without this, Save would treat the record as new and insert a second row instead of
			' updating the given key.
			item.IsNew = false
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End IF
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Typed column accessors index Schema.Columns by position, so they depend on the order of
		''' Add calls in GetTableSchema: 0 is PK_VencimentoSuplemento and 12 is ValorTotalFaltas.
		''' Inserting or reordering a column there shifts every index below it.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoSuplementoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TipoSuplementoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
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
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorBaseSuplementoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiasDeFaltasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorTotalFaltasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		#End Region
		
	#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by the properties and Insert/Update; each value must
    ''' match a ColumnName set in GetTableSchema, or GetColumnValue and SetColumnValue will not find
    ''' the column.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_VencimentoSuplemento As String = "PK_VencimentoSuplemento"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_TipoSuplemento As String = "FK_TipoSuplemento"
        Public Shared Valor As String = "Valor"
        Public Shared ValorFixo As String = "ValorFixo"
        Public Shared ValorFixoR As String = "ValorFixoR"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared ValorBaseSuplemento As String = "ValorBaseSuplemento"
        Public Shared DiasDeFaltas As String = "DiasDeFaltas"
        Public Shared ValorTotalFaltas As String = "ValorTotalFaltas"
    End Structure
	#End Region
	
End Class
End Namespace
