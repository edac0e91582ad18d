' Maps the Distritos_MISI table onto a SubSonic ActiveRecord, so each instance holds one row and
' reads and writes its columns by name through GetColumnValue and SetColumnValue. Every
' constructor, and the Schema property, first runs SetSQLProps. SetSQLProps builds the table
' description once and registers it with the SubSonicProviderMISI provider, so queries and saves
' can find it. The Columns structure supplies the column names that the typed properties pass to
' the base class. The Typed Columns properties return schema columns by position, which ties them
' to the order in which the schema adds them.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI

	''' <summary>
	''' An ActiveRecord class which wraps the Distritos_MISI table.
	''' </summary>
	<Serializable> _
	Public Class Distritos_Misi
		Inherits ActiveRecord(Of Distritos_Misi)
	
	#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Starts a blank row marked new, with the defaults from SetDefaults applied, so a later
		''' Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults; ForceDefaults
		''' runs only when useDatabaseDefaults is True, and with False no defaults are applied.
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
		''' Loads the row whose primary key equals keyID, once the schema is in place.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row where columnName equals columnValue; columnName should be one of the names
		''' in Columns.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Each entry point calls this before touching columns; it only forwards to GetTableSchema,
		''' which does the work.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
	#End Region
	
	#Region "Schema and Query Accessor"
	
		''' <summary>
		''' Builds the schema on first access if no instance has been constructed yet, so shared
		''' callers such as CreateQuery and the Typed Columns properties can use it directly.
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
			' The guard makes the build run once. The provider name used to create the table and
			' the one it is registered under below must stay the same.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("Distritos_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkDistritosMISI As New TableSchema.TableColumn(schema)
				' Columns are added in this order, and the Typed Columns properties read them by
				' index, so the key must stay at index 0 and CodDist, Distrito, DistritoAscii and
				' IDWinga at 1 to 4.
				colvarPkDistritosMISI.ColumnName = "PK_DistritosMISI"
				colvarPkDistritosMISI.DataType = DbType.Int32
				colvarPkDistritosMISI.MaxLength = 0
				' The database generates the key, which is why Insert takes no key argument.
				colvarPkDistritosMISI.AutoIncrement = True
				colvarPkDistritosMISI.IsNullable = False
				colvarPkDistritosMISI.IsPrimaryKey = True
				colvarPkDistritosMISI.IsForeignKey = False
				colvarPkDistritosMISI.IsReadOnly = False
				
				schema.Columns.Add(colvarPkDistritosMISI)
				
				Dim colvarCodDist As New TableSchema.TableColumn(schema)
				colvarCodDist.ColumnName = "CodDist"
				colvarCodDist.DataType = DbType.AnsiString
				colvarCodDist.MaxLength = 50
				colvarCodDist.AutoIncrement = False
				colvarCodDist.IsNullable = True
				colvarCodDist.IsPrimaryKey = False
				colvarCodDist.IsForeignKey = False
				colvarCodDist.IsReadOnly = False
				
				schema.Columns.Add(colvarCodDist)
				
				Dim colvarDistrito As New TableSchema.TableColumn(schema)
				colvarDistrito.ColumnName = "Distrito"
				colvarDistrito.DataType = DbType.AnsiString
				colvarDistrito.MaxLength = 255
				colvarDistrito.AutoIncrement = False
				colvarDistrito.IsNullable = True
				colvarDistrito.IsPrimaryKey = False
				colvarDistrito.IsForeignKey = False
				colvarDistrito.IsReadOnly = False
				
				schema.Columns.Add(colvarDistrito)
				
				Dim colvarDistritoAscii As New TableSchema.TableColumn(schema)
				colvarDistritoAscii.ColumnName = "DistritoAscii"
				colvarDistritoAscii.DataType = DbType.AnsiString
				colvarDistritoAscii.MaxLength = 255
				colvarDistritoAscii.AutoIncrement = False
				colvarDistritoAscii.IsNullable = True
				colvarDistritoAscii.IsPrimaryKey = False
				colvarDistritoAscii.IsForeignKey = False
				colvarDistritoAscii.IsReadOnly = False
				
				schema.Columns.Add(colvarDistritoAscii)
				
				' IDWinga is the only nullable integer column, which is why its property below
				' maps null to 0 and has a companion HasValue property.
				Dim colvarIDWinga As New TableSchema.TableColumn(schema)
				colvarIDWinga.ColumnName = "IDWinga"
				colvarIDWinga.DataType = DbType.Int32
				colvarIDWinga.MaxLength = 0
				colvarIDWinga.AutoIncrement = False
				colvarIDWinga.IsNullable = True
				colvarIDWinga.IsPrimaryKey = False
				colvarIDWinga.IsForeignKey = False
				colvarIDWinga.IsReadOnly = False
				
				schema.Columns.Add(colvarIDWinga)
				
				' Setting BaseSchema is what lets the Schema property return without rebuilding.
				BaseSchema = schema
				' add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderMISI").AddSchema("Distritos_MISI",schema)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
	#End Region
	
		
	#Region "Columns Struct"
	''' <summary>
	''' Visual Basic requires a structure to declare at least one instance member, and that is the
	''' only role of x. The shared strings hold the table's column spellings, so PK_DistritosMISI
	''' keeps its upper-case prefix although the property is Pk_DistritosMISI.
	''' </summary>
	Public Structure Columns
		
		Dim x As Integer
				
		Public Shared Pk_DistritosMISI As String = "PK_DistritosMISI"
		Public Shared CodDist As String = "CodDist"
		Public Shared Distrito As String = "Distrito"
		Public Shared DistritoAscii As String = "DistritoAscii"
		Public Shared IDWinga As String = "IDWinga"
	End Structure
	
	#End Region
		
	#Region "Props"
		
		''' <summary>
		''' The XML attribute uses the property spelling, not the column spelling PK_DistritosMISI.
		''' </summary>
		<XmlAttribute("Pk_DistritosMISI")> _
		Public Property Pk_DistritosMISI As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_DistritosMISI)
			End Get
			Set
				SetColumnValue(Columns.Pk_DistritosMISI, Value)
			End Set
		End Property
		
		<XmlAttribute("CodDist")> _
		Public Property CodDist As String 
			Get
				Return GetColumnValue(Of String)(Columns.CodDist)
			End Get
			Set
				SetColumnValue(Columns.CodDist, Value)
			End Set
		End Property
		
		<XmlAttribute("Distrito")> _
		Public Property Distrito As String 
			Get
				Return GetColumnValue(Of String)(Columns.Distrito)
			End Get
			Set
				SetColumnValue(Columns.Distrito, Value)
			End Set
		End Property
		
		<XmlAttribute("DistritoAscii")> _
		Public Property DistritoAscii As String 
			Get
				Return GetColumnValue(Of String)(Columns.DistritoAscii)
			End Get
			Set
				SetColumnValue(Columns.DistritoAscii, Value)
			End Set
		End Property
		
		<XmlAttribute("IDWinga")> _
		Public Property IDWinga As Integer 
			Get
				' A database null reads back as 0, so a stored 0 and a missing value look the same
				' here; IDWingaHasValue tells them apart.
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDWinga)
				If temp Is Nothing Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.IDWinga, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IDWingaHasValue As Boolean
			Get	
				If GetColumnValue(Of Nullable(Of Integer))(Columns.IDWinga) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDWinga)
				' Setting False stores null. Setting True stores 0 only if the column is currently
				' null, so an existing value such as 7 is kept.
				If Value = False Then
					SetColumnValue(Columns.IDWinga, Nothing)
				ElseIf Value = True And temp Is Nothing Then
					SetColumnValue(Columns.IDWinga, 0)
				End If
			End Set
		End Property
		
	#End Region
	
	
	
	
	
	'no foreign key tables defined (0)
	
	
	
	
	
	#Region "ObjectDataSource support"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varCodDist As String,varDistrito As String,varDistritoAscii As String,varIDWinga As Integer)
			' IDWinga is set from an Integer, so a row inserted through this method does not get a
			' null IDWinga.
			Dim item As New Distritos_Misi()
			
			item.CodDist = varCodDist
			
			item.Distrito = varDistrito
			
			item.DistritoAscii = varDistritoAscii
			
			item.IDWinga = varIDWinga
			
	
			
			' Outside a web request there is no HttpContext, so the name passed to Save comes from
			' the thread's principal instead.
			If System.Web.HttpContext.Current IsNot Nothing Then			
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_DistritosMISI As Integer,varCodDist As String,varDistrito As String,varDistritoAscii As String,varIDWinga As Integer)
			' The record is built from the arguments rather than loaded, so its values come only
			' from these parameters.
			Dim item As New Distritos_Misi()
			
				item.Pk_DistritosMISI = varPk_DistritosMISI
				
				item.CodDist = varCodDist
				
				item.Distrito = varDistrito
				
				item.DistritoAscii = varDistritoAscii
				
				item.IDWinga = varIDWinga
				
			' With IsNew cleared, Save treats the record as the existing row keyed by
			' varPk_DistritosMISI and updates it instead of inserting.
			item.IsNew = False
			
			If System.Web.HttpContext.Current IsNot Nothing Then			
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region
	
	#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_DistritosMISIColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the key only while GetTableSchema adds it first.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodDistColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DistritoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DistritoAsciiColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDWingaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
	#End Region
	
End Class

End Namespace
