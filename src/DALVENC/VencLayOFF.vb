' Maps one row of the dbo.VencLayOFF table, reached through the SubSonicProviderVencimentosP data
' provider, to a SubSonic ActiveRecord object. A shared table schema is built once, on the first
' constructor call or Schema access, and registered with the provider. Every instance, query and
' column accessor then reads that same schema. Typed properties read and write values through the
' base class using the column-name strings in the Columns structure. They report database nulls as
' 0 or 1 January 1900 and expose separate HasValue flags for nullability. The shared Insert and
' Update helpers fill a fresh instance from arguments and save it under the current web or thread
' user name.
Option Strict On
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web.HttpContext
Imports System.Threading

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencLayOFF table.
	''' </summary>
	<Serializable()> _
	Public Class VencLayOFF
		Inherits ActiveRecord(Of VencLayOFF)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved record. The schema is ensured first, then defaults are applied
		''' through SetDefaults, and MarkNew flags the object so a later Save inserts a row rather
		''' than updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this applies no defaults when useDatabaseDefaults
		''' is False. When it is True, ForceDefaults is used instead of SetDefaults. Either way the
		''' record is marked new.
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
		''' Loads the row whose primary key, the ID column, equals keyID. The schema is ensured and
		''' defaults are applied before the load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		''' <summary>
		''' Loads by matching columnName against columnValue, so columnName should be one of the
		''' names in the Columns structure, such as Columns.Mes.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		#End Region

		#Region "Schema and Query Accessor"
		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column value
		''' is read, set or loaded.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Builds the schema lazily when BaseSchema is still unset. This lets shared callers such
		''' as CreateQuery and the column accessors work before any instance has been constructed.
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
		''' Builds the table definition only once, guarded by IsSchemaInitialized. The order of the
		''' Columns.Add calls matters: IdColumn through DeletedByColumn fetch columns by positions 0
		''' to 13, so inserting or reordering a column here shifts every accessor below.
		''' </summary>
		Private Shared Sub GetTableSchema()			
			If Not IsSchemaInitialized Then			
				'Schema declaration
				Dim schema As New TableSchema.Table("VencLayOFF", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarId As New TableSchema.TableColumn(schema)				
				' ID is the auto-incrementing primary key, so the database assigns it on insert.
				' It is the only column declared non-nullable; every other column accepts null.
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False						
				schema.Columns.Add(colvarId)
				
				Dim colvarIDVencimento As New TableSchema.TableColumn(schema)				
				colvarIDVencimento.ColumnName = "IDVencimento"
				colvarIDVencimento.DataType = DbType.Int32
				colvarIDVencimento.MaxLength = 0
				colvarIDVencimento.AutoIncrement = False
				colvarIDVencimento.IsNullable = True
				colvarIDVencimento.IsPrimaryKey = False
				colvarIDVencimento.IsForeignKey = False
				colvarIDVencimento.IsReadOnly = False						
				schema.Columns.Add(colvarIDVencimento)
				
				Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)				
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = False
				colvarIDFuncionario.IsNullable = True
				colvarIDFuncionario.IsPrimaryKey = False
				colvarIDFuncionario.IsForeignKey = False
				colvarIDFuncionario.IsReadOnly = False						
				schema.Columns.Add(colvarIDFuncionario)
				
				Dim colvarAnoCivil As New TableSchema.TableColumn(schema)				
				colvarAnoCivil.ColumnName = "AnoCivil"
				colvarAnoCivil.DataType = DbType.Int32
				colvarAnoCivil.MaxLength = 0
				colvarAnoCivil.AutoIncrement = False
				colvarAnoCivil.IsNullable = True
				colvarAnoCivil.IsPrimaryKey = False
				colvarAnoCivil.IsForeignKey = False
				colvarAnoCivil.IsReadOnly = False						
				schema.Columns.Add(colvarAnoCivil)
				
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
				
				Dim colvarNumDias As New TableSchema.TableColumn(schema)				
				colvarNumDias.ColumnName = "NumDias"
				' NumDias, Valor and ValorR are declared as Double, so their values carry
				' floating-point rather than exact decimal precision.
				colvarNumDias.DataType = DbType.Double
				colvarNumDias.MaxLength = 0
				colvarNumDias.AutoIncrement = False
				colvarNumDias.IsNullable = True
				colvarNumDias.IsPrimaryKey = False
				colvarNumDias.IsForeignKey = False
				colvarNumDias.IsReadOnly = False						
				schema.Columns.Add(colvarNumDias)
				
				Dim colvarValor As New TableSchema.TableColumn(schema)				
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = False
				colvarValor.IsNullable = True
				colvarValor.IsPrimaryKey = False
				colvarValor.IsForeignKey = False
				colvarValor.IsReadOnly = False						
				schema.Columns.Add(colvarValor)
				
				Dim colvarValorR As New TableSchema.TableColumn(schema)				
				colvarValorR.ColumnName = "ValorR"
				colvarValorR.DataType = DbType.Double
				colvarValorR.MaxLength = 0
				colvarValorR.AutoIncrement = False
				colvarValorR.IsNullable = True
				colvarValorR.IsPrimaryKey = False
				colvarValorR.IsForeignKey = False
				colvarValorR.IsReadOnly = False						
				schema.Columns.Add(colvarValorR)
				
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
				' The three user-name audit columns are non-Unicode strings limited to 250
				' characters.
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
				
				' Storing the table in BaseSchema stops the Schema property from rebuilding it.
				' Registering it under the name VencLayOFF makes it available by that name to
				' other SubSonic code using the same provider.
				BaseSchema = schema
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencLayOFF",schema)
			End If
		End Sub
		
		#End Region
		
		
		''' <summary>
		''' Creates a SubSonic.Query object with a default from clause which you can use to base your where clauses from.
		''' </summary>
		''' <returns>Query</returns>
		Public Shared Function CreateQuery() As Query
			' The query starts from this table's schema, which the Schema property builds on first
			' use if needed.
			Return New Query(Schema)
		End Function
		
		#Region "Props"
		  
		''' <summary>
		''' Id reads the column as a plain Integer because ID cannot be null. Each property carries
		''' XmlAttribute, so XML serialization writes it as an attribute named after its column.
		''' </summary>
		<XmlAttribute("Id")> 
		Public Property Id As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		  
		<XmlAttribute("IDVencimento")> 
		Public Property IDVencimento As Integer 
			Get
				' A database null is reported as 0, so a stored 0 and a missing value look the
				' same here; only IDVencimentoHasValue tells them apart. The setter always writes
				' a non-null value.
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDVencimento, value)
			End Set
		End Property
		''' <summary>
		''' Setting False writes null. Setting True writes 0 only when the column is currently null
		''' and leaves an existing value alone. For example, a null IDVencimento becomes 0, while 17
		''' stays 17. XmlIgnore keeps this flag out of serialized XML, and the other HasValue
		''' properties follow the same pattern.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDVencimentoHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If value = False Then
					SetColumnValue(Columns.IDVencimento, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.IDVencimento, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("IDFuncionario")> 
		Public Property IDFuncionario As Integer 
			Get
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property IDFuncionarioHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If value = False Then
					SetColumnValue(Columns.IDFuncionario, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.IDFuncionario, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("AnoCivil")> 
		Public Property AnoCivil As Integer 
			Get
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoCivil, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property AnoCivilHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
				If value = False Then
					SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.AnoCivil, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Mes")> 
		Public Property Mes As Integer 
			Get
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Mes, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property MesHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If value = False Then
					SetColumnValue(Columns.Mes, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.Mes, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("NumDias")> 
		Public Property NumDias As Double 
			Get
				Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumDias)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.NumDias, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property NumDiasHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of Double))(Columns.NumDias) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumDias)
				If value = False Then
					SetColumnValue(Columns.NumDias, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.NumDias, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Valor")> 
		Public Property Valor As Double 
			Get
				Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of Double))(Columns.Valor) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If value = False Then
					SetColumnValue(Columns.Valor, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("ValorR")> 
		Public Property ValorR As Double 
			Get
				Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorR)
				If Not prop.HasValue Then
					Return 0
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorR, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorRHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorR) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorR)
				If value = False Then
					SetColumnValue(Columns.ValorR, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.ValorR, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> 
		Public Property CreatedOn As DateTime 
			Get
				' A null date is reported as 1 January 1900, not DateTime.MinValue. Check
				' CreatedOnHasValue to tell a real 1900-01-01 from a null; ModifiedOn and
				' DeletedOn behave the same way.
				Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not prop.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					' Marking the date as present without giving a value stores the same
					' 1900-01-01 placeholder that the getter uses for null.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> 
		Public Property CreatedBy As String 
			Get
				' String columns need no HasValue companion because a String can itself hold
				' Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> 
		Public Property ModifiedOn As DateTime 
			Get
				Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not prop.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> 
		Public Property ModifiedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("DeletedOn")> 
		Public Property DeletedOn As DateTime 
			Get
				Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not prop.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return prop.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean 
			Get
				Return (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value = True And Not prop.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("DeletedBy")> 
		Public Property DeletedBy As String 
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		#Region "ForeignKey Properties"
		
		#End Region
			
		#Region "Shared Methods"
		''' <summary>
		''' Every argument is a non-nullable value, so Insert always assigns all thirteen data
		''' columns, and no nullable column can be left null through this helper. ID is not set
		''' because the database generates it.
		''' </summary>
		Public Shared Sub Insert(varIDVencimento as Integer ,varIDFuncionario as Integer ,varAnoCivil as Integer ,varMes as Integer ,varNumDias as Double ,varValor as Double ,varValorR as Double ,varCreatedOn as DateTime ,varCreatedBy as String ,varModifiedOn as DateTime ,varModifiedBy as String ,varDeletedOn as DateTime ,varDeletedBy as String )
		
			Dim item As New VencLayOFF()
			item.IDVencimento = varIDVencimento
			item.IDFuncionario = varIDFuncionario
			item.AnoCivil = varAnoCivil
			item.Mes = varMes
			item.NumDias = varNumDias
			item.Valor = varValor
			item.ValorR = varValorR
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			
			' The audit user name comes from the web request when one exists, otherwise from the
			' thread principal, so the helper also runs outside ASP.NET.
			If System.Web.HttpContext.Current isNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		 
		''' <summary>
		''' Update does not read the existing row first. It builds a fresh object carrying varId and
		''' every supplied value, so all columns of that row, including the Created and Deleted
		''' audit fields, are sent from the arguments.
		''' </summary>
		Public Shared Sub Update(varId as Integer,varIDVencimento as Integer ,varIDFuncionario as Integer ,varAnoCivil as Integer ,varMes as Integer ,varNumDias as Double ,varValor as Double ,varValorR as Double ,varCreatedOn as DateTime ,varCreatedBy as String ,varModifiedOn as DateTime ,varModifiedBy as String ,varDeletedOn as DateTime ,varDeletedBy as String )
			Dim item As New VencLayOFF()
		    item.Id = varId	
			item.IDVencimento = varIDVencimento
			item.IDFuncionario = varIDFuncionario
			item.AnoCivil = varAnoCivil
			item.Mes = varMes
			item.NumDias = varNumDias
			item.Valor = varValor
			item.ValorR = varValorR
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Clearing IsNew after the values are set makes Save issue an update against the row
			' with this Id instead of an insert.
			item.IsNew = False
			
			If System.Web.HttpContext.Current isNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Each accessor returns a column by its position in the schema, so these indexes must
		''' follow the order in which GetTableSchema adds the columns. For example, IdColumn is
		''' position 0 and DeletedByColumn is position 13.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorRColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		#End Region	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column-name strings that the properties pass to GetColumnValue and
		''' SetColumnValue. Each string must equal a ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
		 
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member, and Shared fields
		 ''' do not count, so this field lets the structure compile.
		 ''' </summary>
		 Dim x as Integer
	 
			 Public Shared Id As String = "ID"
			 Public Shared IDVencimento As String = "IDVencimento"
			 Public Shared IDFuncionario As String = "IDFuncionario"
			 Public Shared AnoCivil As String = "AnoCivil"
			 Public Shared Mes As String = "Mes"
			 Public Shared NumDias As String = "NumDias"
			 Public Shared Valor As String = "Valor"
			 Public Shared ValorR As String = "ValorR"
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
