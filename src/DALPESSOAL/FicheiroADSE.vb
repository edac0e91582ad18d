' Maps the dbo.FicheiroADSE table to a SubSonic active record and a matching list type. The record
' builds its table schema once and registers it with the SubSonicProviderInovarPessoal provider.
' Every constructor, query and typed-column accessor then goes through that shared schema. Column
' values are read and written by name through the strings in the nested Columns structure, so
' those names, the schema's ColumnName values and the column positions used by the typed accessors
' must stay in step. Insert and Update wrap a full row in a record and save it under the current
' user's name.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
#Region "collection class"
	''' <summary>
	''' Typed list of FicheiroADSE records; Filter narrows a list that is already loaded, in memory,
	''' using the where conditions it inherits.
	''' </summary>
	<Serializable> _
	Public Class FicheiroADSECollection
		Inherits ActiveList(Of FicheiroADSE, FicheiroADSECollection)
		Public Sub New()
		
		End Sub
		''' <summary>
		''' Keeps only the items whose property values equal every Equals condition in wheres, and
		''' returns this same list, not a copy. For example, with the condition Ano = 2020, an item
		''' whose Ano is 2019 is removed and one whose Ano is 2020 stays. Conditions with any other
		''' comparison never remove an item.
		''' </summary>
		Public Function Filter() As FicheiroADSECollection
			 ' Walks backwards so that removing the current item does not shift the items still to
			 ' be visited.
			 For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As FicheiroADSE = Me(i)
				For Each w As Where In wheres
					Dim isMatch As Boolean = False
					' The condition's column name is matched against public instance properties,
					' ignoring case, so "ano" finds Ano. The comparison uses the property value
					' rather than the raw column, so a null Ano is compared as 0.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim compare As Object = pi.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								If Not Object.Equals(compare, w.ParameterValue) Then
									isMatch = True
								End If
						End Select
					End If
					' One failed condition is enough: once the item is removed, its remaining
					' conditions are skipped.
					If (isMatch = True) Then
					   Me.Remove(item)
					   Exit For
					End If
			   Next
	   Next
			Return Me
		End Function
	
	End Class
#End Region

#Region "Main Class"
	''' <summary>
	''' Active record for one FicheiroADSE row; its properties read and write the column values held
	''' by the base class, and Save persists them.
	''' </summary>
	<Serializable> _
	Public Class FicheiroADSE
		Inherits ActiveRecord(Of FicheiroADSE)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a new unsaved record with the base class defaults applied; the schema is ensured
		''' first so the later steps have the table definition.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults False no defaults are applied at all, so unset columns stay
		''' empty until assigned; with True, ForceDefaults is called instead of SetDefaults.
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
		''' Loads the row whose primary key equals keyID; defaults are applied first and then
		''' overwritten by the loaded values.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by the value of a single named column; pass a Columns field as columnName so the
		''' name matches the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called at the start of every constructor; after the first call it costs little, because
		''' GetTableSchema returns at once when the schema is already initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		  GetTableSchema()
		End Sub
		
		#End Region
		
		
		#Region "Schema Accessor"
		''' <summary>
		''' Builds the shared schema on first access, so static members such as CreateQuery and the
		''' typed columns work before any record exists.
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
		''' Builds the table definition column by column. The order of the Add calls fixes the
		''' indexes used by the typed column properties, so a column inserted in the middle would
		''' shift every later accessor.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' Guard so the schema is built and registered with the provider only once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("FicheiroADSE", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_FicheiroADSE As New TableSchema.TableColumn(schema)
				' Identity key: AutoIncrement means the database supplies the value on insert, and
				' it is the only column declared non-nullable.
				colvarPk_FicheiroADSE.ColumnName = "PK_FicheiroADSE"
				colvarPk_FicheiroADSE.DataType = DbType.Int32
				colvarPk_FicheiroADSE.MaxLength = 0
				colvarPk_FicheiroADSE.AutoIncrement = True
				colvarPk_FicheiroADSE.IsNullable = False
				colvarPk_FicheiroADSE.IsPrimaryKey = True
				colvarPk_FicheiroADSE.IsForeignKey = False
				colvarPk_FicheiroADSE.IsReadOnly = False
				
				schema.Columns.Add(colvarPk_FicheiroADSE)
				
				Dim colvarFk_Escola As New TableSchema.TableColumn(schema)
				colvarFk_Escola.ColumnName = "FK_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = False
				colvarFk_Escola.IsNullable = True
				colvarFk_Escola.IsPrimaryKey = False
				colvarFk_Escola.IsForeignKey = False
				colvarFk_Escola.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Escola)
				
				Dim colvarAno As New TableSchema.TableColumn(schema)
				colvarAno.ColumnName = "Ano"
				colvarAno.DataType = DbType.Int32
				colvarAno.MaxLength = 0
				colvarAno.AutoIncrement = False
				colvarAno.IsNullable = True
				colvarAno.IsPrimaryKey = False
				colvarAno.IsForeignKey = False
				colvarAno.IsReadOnly = False
				
				schema.Columns.Add(colvarAno)
				
				Dim colvarMes As New TableSchema.TableColumn(schema)
				colvarMes.ColumnName = "Mes"
				colvarMes.DataType = DbType.Int32
				colvarMes.MaxLength = 0
				colvarMes.AutoIncrement = False
				colvarMes.IsNullable = True
				colvarMes.IsPrimaryKey = False
				colvarMes.IsForeignKey = False
				colvarMes.IsReadOnly = False
				
				schema.Columns.Add(colvarMes)
				
				Dim colvarCodigoServico As New TableSchema.TableColumn(schema)
				colvarCodigoServico.ColumnName = "CodigoServico"
				' Text columns are AnsiString, that is non-Unicode varchar, with MaxLength giving
				' the width: 50 here, and 255 for Nome and the two audit user columns.
				colvarCodigoServico.DataType = DbType.AnsiString
				colvarCodigoServico.MaxLength = 50
				colvarCodigoServico.AutoIncrement = False
				colvarCodigoServico.IsNullable = True
				colvarCodigoServico.IsPrimaryKey = False
				colvarCodigoServico.IsForeignKey = False
				colvarCodigoServico.IsReadOnly = False
				
				schema.Columns.Add(colvarCodigoServico)
				
				Dim colvarNipc As New TableSchema.TableColumn(schema)
				colvarNipc.ColumnName = "NIPC"
				colvarNipc.DataType = DbType.AnsiString
				colvarNipc.MaxLength = 50
				colvarNipc.AutoIncrement = False
				colvarNipc.IsNullable = True
				colvarNipc.IsPrimaryKey = False
				colvarNipc.IsForeignKey = False
				colvarNipc.IsReadOnly = False
				
				schema.Columns.Add(colvarNipc)
				
				Dim colvarNome As New TableSchema.TableColumn(schema)
				colvarNome.ColumnName = "Nome"
				colvarNome.DataType = DbType.AnsiString
				colvarNome.MaxLength = 255
				colvarNome.AutoIncrement = False
				colvarNome.IsNullable = True
				colvarNome.IsPrimaryKey = False
				colvarNome.IsForeignKey = False
				colvarNome.IsReadOnly = False
				
				schema.Columns.Add(colvarNome)
				
				Dim colvarReferenciaDUC As New TableSchema.TableColumn(schema)
				colvarReferenciaDUC.ColumnName = "ReferenciaDUC"
				colvarReferenciaDUC.DataType = DbType.AnsiString
				colvarReferenciaDUC.MaxLength = 50
				colvarReferenciaDUC.AutoIncrement = False
				colvarReferenciaDUC.IsNullable = True
				colvarReferenciaDUC.IsPrimaryKey = False
				colvarReferenciaDUC.IsForeignKey = False
				colvarReferenciaDUC.IsReadOnly = False
				
				schema.Columns.Add(colvarReferenciaDUC)
				
				Dim colvarRetencaoOE As New TableSchema.TableColumn(schema)
				colvarRetencaoOE.ColumnName = "RetencaoOE"
				colvarRetencaoOE.DataType = DbType.AnsiString
				colvarRetencaoOE.MaxLength = 50
				colvarRetencaoOE.AutoIncrement = False
				colvarRetencaoOE.IsNullable = True
				colvarRetencaoOE.IsPrimaryKey = False
				colvarRetencaoOE.IsForeignKey = False
				colvarRetencaoOE.IsReadOnly = False
				
				schema.Columns.Add(colvarRetencaoOE)
				
				Dim colvarNumeroFicheiro As New TableSchema.TableColumn(schema)
				colvarNumeroFicheiro.ColumnName = "NumeroFicheiro"
				colvarNumeroFicheiro.DataType = DbType.Int32
				colvarNumeroFicheiro.MaxLength = 0
				colvarNumeroFicheiro.AutoIncrement = False
				colvarNumeroFicheiro.IsNullable = True
				colvarNumeroFicheiro.IsPrimaryKey = False
				colvarNumeroFicheiro.IsForeignKey = False
				colvarNumeroFicheiro.IsReadOnly = False
				
				schema.Columns.Add(colvarNumeroFicheiro)
				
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
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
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
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
				
				' Publishing BaseSchema and registering the table with the provider under the name
				' FicheiroADSE lets queries built elsewhere resolve the table by that name.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroADSE",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Starts a SubSonic query bound to this table's schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' Read without a null check, since the key column is declared non-nullable.
		''' </summary>
		<XmlAttribute("Pk_FicheiroADSE")> _
		Public Property Pk_FicheiroADSE As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroADSE)
			End Get
			Set
				SetColumnValue(Columns.Pk_FicheiroADSE, value)
			End Set
		End Property
		  
		''' <summary>
		''' Nullable integer column exposed as a plain Integer. A database null reads as 0, so 0
		''' cannot be told apart from null here; use Fk_EscolaHasValue for that. Ano, Mes and
		''' NumeroFicheiro follow the same pattern.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer 
			Get
				Dim returnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If Not returnValue.HasValue Then
					Return 0
				Else
					Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
		''' <summary>
		''' Not serialized; reports whether the column holds a value. Setting it to False stores
		''' null; setting it to True stores 0 only when the column is null, and leaves an existing
		''' value untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue As Boolean
			Get
				Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing)
			End Get
			Set
				Dim hasVal as Boolean = Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing)
				If (Not value) Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				Else If (value And Not hasVal) Then
					' CType(Nothing, Integer) is 0 in VB, so turning HasValue on yields 0, not
					' null.
					SetColumnValue(Columns.Fk_Escola, CType(Nothing, Integer))
				End If
			End Set
		End Property
		  
		<XmlAttribute("Ano")> _
		Public Property Ano As Integer 
			Get
				Dim returnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
				If Not returnValue.HasValue Then
					Return 0
				Else
					Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoHasValue As Boolean
			Get
				Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing)
			End Get
			Set
				Dim hasVal as Boolean = Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing)
				If (Not value) Then
					SetColumnValue(Columns.Ano, Nothing)
				Else If (value And Not hasVal) Then
					SetColumnValue(Columns.Ano, CType(Nothing, Integer))
				End If
			End Set
		End Property
		  
		<XmlAttribute("Mes")> _
		Public Property Mes As Integer 
			Get
				Dim returnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not returnValue.HasValue Then
					Return 0
				Else
					Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Mes, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property MesHasValue As Boolean
			Get
				Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing)
			End Get
			Set
				Dim hasVal as Boolean = Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing)
				If (Not value) Then
					SetColumnValue(Columns.Mes, Nothing)
				Else If (value And Not hasVal) Then
					SetColumnValue(Columns.Mes, CType(Nothing, Integer))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CodigoServico")> _
		Public Property CodigoServico As String 
			Get
				Return GetColumnValue(Of String)(Columns.CodigoServico)
			End Get
			Set
				SetColumnValue(Columns.CodigoServico, value)
			End Set
		End Property
		  
		<XmlAttribute("Nipc")> _
		Public Property Nipc As String 
			Get
				Return GetColumnValue(Of String)(Columns.Nipc)
			End Get
			Set
				SetColumnValue(Columns.Nipc, value)
			End Set
		End Property
		  
		<XmlAttribute("Nome")> _
		Public Property Nome As String 
			Get
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set
				SetColumnValue(Columns.Nome, value)
			End Set
		End Property
		  
		<XmlAttribute("ReferenciaDUC")> _
		Public Property ReferenciaDUC As String 
			Get
				Return GetColumnValue(Of String)(Columns.ReferenciaDUC)
			End Get
			Set
				SetColumnValue(Columns.ReferenciaDUC, value)
			End Set
		End Property
		  
		<XmlAttribute("RetencaoOE")> _
		Public Property RetencaoOE As String 
			Get
				Return GetColumnValue(Of String)(Columns.RetencaoOE)
			End Get
			Set
				SetColumnValue(Columns.RetencaoOE, value)
			End Set
		End Property
		  
		<XmlAttribute("NumeroFicheiro")> _
		Public Property NumeroFicheiro As Integer 
			Get
				Dim returnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFicheiro)
				If Not returnValue.HasValue Then
					Return 0
				Else
					Return returnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.NumeroFicheiro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroFicheiroHasValue As Boolean
			Get
				Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFicheiro) Is Nothing)
			End Get
			Set
				Dim hasVal as Boolean = Not (GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFicheiro) Is Nothing)
				If (Not value) Then
					SetColumnValue(Columns.NumeroFicheiro, Nothing)
				Else If (value And Not hasVal) Then
					SetColumnValue(Columns.NumeroFicheiro, CType(Nothing, Integer))
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A null CreatedOn reads as 1 January 1900 instead of failing, so that date also stands
		''' for "no value"; check CreatedOnHasValue to tell them apart. ModifiedOn behaves the same
		''' way.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime 
			Get
				Dim returnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not returnValue.HasValue Then 
					returnValue = New DateTime(1900, 1, 1)
				End If
				Return returnValue.Value
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
			End Get
			Set
				Dim hasVal as Boolean = Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else If (value And Not hasVal) Then
					' Turning on a null date stores 1900-01-01, the same placeholder the getter
					' returns.
					SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime 
			Get
				Dim returnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not returnValue.HasValue Then 
					returnValue = New DateTime(1900, 1, 1)
				End If
				Return returnValue.Value
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
			End Get
			Set
				Dim hasVal as Boolean = Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else If (value And Not hasVal) Then
					SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
			
		#End Region
		
		
		#Region "Summary Methods"
		
	   #End Region
		
		
		#Region "ForeignKey Properties"
		
		#End Region
		
		
		#Region "Querying Interface"
		
		#End Region
		
		#Region "Insert a record"
		''' <summary>
		''' Creates and saves a new row from values for every column except the key, which the
		''' database generates. Because the integer and date parameters are not nullable, those
		''' columns are always written with a value and are never null through this path.
		''' </summary>
		Public Shared Sub Insert(varFk_Escola as Integer,varAno as Integer,varMes as Integer,varCodigoServico as String,varNipc as String,varNome as String,varReferenciaDUC as String,varRetencaoOE as String,varNumeroFicheiro as Integer,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
			Dim item As FicheiroADSE = New FicheiroADSE()
			
			item.Fk_Escola = varFk_Escola
    
			item.Ano = varAno
    
			item.Mes = varMes
    
			item.CodigoServico = varCodigoServico
    
			item.Nipc = varNipc
    
			item.Nome = varNome
    
			item.ReferenciaDUC = varReferenciaDUC
    
			item.RetencaoOE = varRetencaoOE
    
			item.NumeroFicheiro = varNumeroFicheiro
    
			item.CreatedOn = varCreatedOn
    
			item.CreatedBy = varCreatedBy
    
			item.ModifiedOn = varModifiedOn
    
			item.ModifiedBy = varModifiedBy
    
		
			' The save is stamped with the web user's name when running inside an HTTP request,
			' and otherwise with the name of the current thread's principal.
			if System.Web.HttpContext.Current IsNot Nothing then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region

	#Region "Update a record"
		''' <summary>
		''' Overwrites the row with this key without reading it first. Every column, including
		''' CreatedOn and CreatedBy, takes the passed value, so callers must supply the current
		''' values for any fields they do not mean to change.
		''' </summary>
		Public Shared Sub Update(varPk_FicheiroADSE as Integer,varFk_Escola as Integer,varAno as Integer,varMes as Integer,varCodigoServico as String,varNipc as String,varNome as String,varReferenciaDUC as String,varRetencaoOE as String,varNumeroFicheiro as Integer,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
			' The new record only carries the values; whatever defaults its constructor applies
			' are overwritten by the assignments below.
			Dim item As FicheiroADSE = New FicheiroADSE()
			
				item.Pk_FicheiroADSE = varPk_FicheiroADSE
    
				item.Fk_Escola = varFk_Escola
    
				item.Ano = varAno
    
				item.Mes = varMes
    
				item.CodigoServico = varCodigoServico
    
				item.Nipc = varNipc
    
				item.Nome = varNome
    
				item.ReferenciaDUC = varReferenciaDUC
    
				item.RetencaoOE = varRetencaoOE
    
				item.NumeroFicheiro = varNumeroFicheiro
    
				item.CreatedOn = varCreatedOn
    
				item.CreatedBy = varCreatedBy
    
				item.ModifiedOn = varModifiedOn
    
				item.ModifiedBy = varModifiedBy
    
			' Marking the record as not new makes Save issue an update by primary key rather than
			' an insert.
			item.IsNew = False
			
		
			if System.Web.HttpContext.Current IsNot Nothing then
			   item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			   item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region

		
		#Region "Typed Columns"
		
		
			''' <summary>
			''' Positional accessors into Schema.Columns, running from index 0 for PK_FicheiroADSE
			''' to 13 for ModifiedBy, in the order the columns were added in GetTableSchema.
			''' </summary>
			Public Shared ReadOnly Property Pk_FicheiroADSEColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(0)
				End Get
			End Property
		
			Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(1)
				End Get
			End Property
		
			Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(2)
				End Get
			End Property
		
			Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(3)
				End Get
			End Property
		
			Public Shared ReadOnly Property CodigoServicoColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(4)
				End Get
			End Property
		
			Public Shared ReadOnly Property NipcColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(5)
				End Get
			End Property
		
			Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(6)
				End Get
			End Property
		
			Public Shared ReadOnly Property ReferenciaDUCColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(7)
				End Get
			End Property
		
			Public Shared ReadOnly Property RetencaoOEColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(8)
				End Get
			End Property
		
			Public Shared ReadOnly Property NumeroFicheiroColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(9)
				End Get
			End Property
		
			Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(10)
				End Get
			End Property
		
			Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(11)
				End Get
			End Property
		
			Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(12)
				End Get
			End Property
		
			Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
				Get
					Return Schema.Columns(13)
				End Get
			End Property
		
		#End Region
		
		
	#Region "Columns Struct"
	'''<summary>Columns</summary>
	Public Structure Columns
	
		''' <summary>
		''' A VB Structure needs at least one instance member, and this field provides it; the
		''' shared fields below are what the class actually uses.
		''' </summary>
		Dim x As Integer		
		
			''' <summary>
			''' Database column names used by every property getter and setter. They must match the
			''' ColumnName values in GetTableSchema exactly, including case differences such as
			''' PK_FicheiroADSE for the property Pk_FicheiroADSE.
			''' </summary>
			Public Shared Pk_FicheiroADSE as String = "PK_FicheiroADSE"
			Public Shared Fk_Escola as String = "FK_Escola"
			Public Shared Ano as String = "Ano"
			Public Shared Mes as String = "Mes"
			Public Shared CodigoServico as String = "CodigoServico"
			''' <summary>
			''' Property Nipc maps to the upper-case column NIPC.
			''' </summary>
			Public Shared Nipc as String = "NIPC"
			Public Shared Nome as String = "Nome"
			Public Shared ReferenciaDUC as String = "ReferenciaDUC"
			Public Shared RetencaoOE as String = "RetencaoOE"
			Public Shared NumeroFicheiro as String = "NumeroFicheiro"
			Public Shared CreatedOn as String = "CreatedOn"
			Public Shared CreatedBy as String = "CreatedBy"
			Public Shared ModifiedOn as String = "ModifiedOn"
			Public Shared ModifiedBy as String = "ModifiedBy"
		
	End Structure
	#End Region	
	End Class
#End Region
End Namespace
