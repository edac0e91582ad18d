' Maps the EscolasAcores table onto a SubSonic ActiveRecord, EscolasAcore, and adds
' EscolasAcoreCollection, an ActiveList of those records with an in-memory Filter. The record
' class builds its table description once through SetSQLProps and registers it with the
' SubSonicProviderMISI provider. It reads and writes each column by the names held in its Columns
' structure. Filter works on rows already in the collection: it matches the conditions stored in
' the list's wheres against record properties found by reflection. Insert and Update build a fresh
' record and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI
	''' <summary>
	''' Strongly-typed collection for the EscolasAcore class.
	''' </summary>
	<Serializable> _
	Public Class EscolasAcoreCollection
		Inherits ActiveList(Of EscolasAcore, EscolasAcoreCollection)
		
		''' <summary>
		''' Keeps only the items whose properties equal every Equals condition in wheres. Items
		''' failing any one condition are removed from this same collection, which is also returned.
		''' For example, with one condition Ilha = "Faial", an item with Ilha "Pico" is removed and
		''' one with "Faial" stays. Conditions using any other Comparison never remove an item, and
		''' with no conditions nothing is removed.
		''' </summary>
		Public Function Filter() As EscolasAcoreCollection
			' Walking from the end means that removing item i does not shift any item still to be
			' visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As EscolasAcore = Me(i)
				For Each Where As Where In Me.wheres
					Dim remove As Boolean = False
					' The lookup is by property name and ignores case, so Where.ColumnName
					' must match a property such as Ilha apart from case.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					' A property without a getter is skipped, so its condition does not remove the
					' item.
					If pi.CanRead Then
						Dim propertyValue As Object = pi.GetValue(item, Nothing)
						Select Case Where.Comparison
							Case Comparison.Equals
								' Object.Equals on boxed values compares types as well as values,
								' so an Integer 5 against a Long 5 counts as unequal and removes
								' the item. A Nothing property value equals only a Nothing
								' ParameterValue.
								If Not Object.Equals(propertyValue, Where.ParameterValue) Then
									remove = True
								End If
						End Select
					End If

					' Once the item is gone, its remaining conditions are not checked, so it
					' cannot be removed a second time.
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function


	End Class

	''' <summary>
	''' An ActiveRecord class which wraps the EscolasAcores table.
	''' </summary>
	<Serializable> _
	Public Class EscolasAcore
		Inherits ActiveRecord(Of EscolasAcore)
	
	#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Starts a blank record marked new with SetDefaults applied, so a later Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' ForceDefaults runs only when useDatabaseDefaults is True; with False the record starts
		''' with no defaults applied at all.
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
		''' Loads the row whose primary key is keyID, after the schema exists.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row where columnName equals columnValue; columnName should be one of the Columns
		''' names.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
	#End Region
	
	#Region "Schema and Query Accessor"
	
		''' <summary>
		''' Builds the schema on demand, so shared members such as CreateQuery and the Typed Columns
		''' properties work before any record is created.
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
			' Runs the build once, and later calls reuse BaseSchema. The provider name used to
			' create the table must match the one it is registered under at the end.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("EscolasAcores", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkEscolaAcores As New TableSchema.TableColumn(schema)
				' The add order fixes each column's index, which the Typed Columns properties
				' depend on: the key is 0, then Ilha, CodigoAgrupamento, NomeAgrupamento,
				' CodigoEscola, TipoEscola and Escola at 1 to 6.
				colvarPkEscolaAcores.ColumnName = "PK_EscolaAcores"
				colvarPkEscolaAcores.DataType = DbType.Int32
				colvarPkEscolaAcores.MaxLength = 0
				' The key is generated by the database, which is why Insert takes no key argument.
				colvarPkEscolaAcores.AutoIncrement = True
				colvarPkEscolaAcores.IsNullable = False
				colvarPkEscolaAcores.IsPrimaryKey = True
				colvarPkEscolaAcores.IsForeignKey = False
				colvarPkEscolaAcores.IsReadOnly = False
				
				schema.Columns.Add(colvarPkEscolaAcores)
				
				Dim colvarIlha As New TableSchema.TableColumn(schema)
				colvarIlha.ColumnName = "Ilha"
				colvarIlha.DataType = DbType.AnsiString
				colvarIlha.MaxLength = 255
				colvarIlha.AutoIncrement = False
				colvarIlha.IsNullable = True
				colvarIlha.IsPrimaryKey = False
				colvarIlha.IsForeignKey = False
				colvarIlha.IsReadOnly = False
				
				schema.Columns.Add(colvarIlha)
				
				Dim colvarCodigoAgrupamento As New TableSchema.TableColumn(schema)
				colvarCodigoAgrupamento.ColumnName = "CodigoAgrupamento"
				colvarCodigoAgrupamento.DataType = DbType.AnsiString
				colvarCodigoAgrupamento.MaxLength = 50
				colvarCodigoAgrupamento.AutoIncrement = False
				colvarCodigoAgrupamento.IsNullable = True
				colvarCodigoAgrupamento.IsPrimaryKey = False
				colvarCodigoAgrupamento.IsForeignKey = False
				colvarCodigoAgrupamento.IsReadOnly = False
				
				schema.Columns.Add(colvarCodigoAgrupamento)
				
				Dim colvarNomeAgrupamento As New TableSchema.TableColumn(schema)
				colvarNomeAgrupamento.ColumnName = "NomeAgrupamento"
				colvarNomeAgrupamento.DataType = DbType.AnsiString
				colvarNomeAgrupamento.MaxLength = 255
				colvarNomeAgrupamento.AutoIncrement = False
				colvarNomeAgrupamento.IsNullable = True
				colvarNomeAgrupamento.IsPrimaryKey = False
				colvarNomeAgrupamento.IsForeignKey = False
				colvarNomeAgrupamento.IsReadOnly = False
				
				schema.Columns.Add(colvarNomeAgrupamento)
				
				Dim colvarCodigoEscola As New TableSchema.TableColumn(schema)
				colvarCodigoEscola.ColumnName = "CodigoEscola"
				colvarCodigoEscola.DataType = DbType.AnsiString
				colvarCodigoEscola.MaxLength = 50
				colvarCodigoEscola.AutoIncrement = False
				colvarCodigoEscola.IsNullable = True
				colvarCodigoEscola.IsPrimaryKey = False
				colvarCodigoEscola.IsForeignKey = False
				colvarCodigoEscola.IsReadOnly = False
				
				schema.Columns.Add(colvarCodigoEscola)
				
				Dim colvarTipoEscola As New TableSchema.TableColumn(schema)
				colvarTipoEscola.ColumnName = "TipoEscola"
				colvarTipoEscola.DataType = DbType.AnsiString
				colvarTipoEscola.MaxLength = 50
				colvarTipoEscola.AutoIncrement = False
				colvarTipoEscola.IsNullable = True
				colvarTipoEscola.IsPrimaryKey = False
				colvarTipoEscola.IsForeignKey = False
				colvarTipoEscola.IsReadOnly = False
				
				schema.Columns.Add(colvarTipoEscola)
				
				Dim colvarEscola As New TableSchema.TableColumn(schema)
				colvarEscola.ColumnName = "Escola"
				colvarEscola.DataType = DbType.AnsiString
				colvarEscola.MaxLength = 255
				colvarEscola.AutoIncrement = False
				colvarEscola.IsNullable = True
				colvarEscola.IsPrimaryKey = False
				colvarEscola.IsForeignKey = False
				colvarEscola.IsReadOnly = False
				
				schema.Columns.Add(colvarEscola)
				
				' Setting BaseSchema here is what lets the Schema property return without
				' rebuilding.
				BaseSchema = schema
				' add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderMISI").AddSchema("EscolasAcores",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a query bound to this table's shared schema, building the schema first if
		''' needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
	#End Region
	
		
	#Region "Columns Struct"
	''' <summary>
	''' x exists only because a Visual Basic structure needs at least one instance member; the
	''' shared fields carry the table's column spellings.
	''' </summary>
	Public Structure Columns
		
		Dim x As Integer
				
		''' <summary>
		''' The key's column name is PK_EscolaAcores, but its property is Pk_EscolaAcores. Filter
		''' looks up properties by name, ignoring case.
		''' </summary>
		Public Shared Pk_EscolaAcores As String = "PK_EscolaAcores"
		Public Shared Ilha As String = "Ilha"
		Public Shared CodigoAgrupamento As String = "CodigoAgrupamento"
		Public Shared NomeAgrupamento As String = "NomeAgrupamento"
		Public Shared CodigoEscola As String = "CodigoEscola"
		Public Shared TipoEscola As String = "TipoEscola"
		Public Shared Escola As String = "Escola"
	End Structure
	
	#End Region
		
	#Region "Props"
		
		''' <summary>
		''' The XML attribute name follows the property spelling, not the column's upper-case PK_
		''' prefix.
		''' </summary>
		<XmlAttribute("Pk_EscolaAcores")> _
		Public Property Pk_EscolaAcores As Integer 
			Get
				' Read as a plain Integer rather than Nullable because the key column is declared
				' not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_EscolaAcores)
			End Get
			Set
				SetColumnValue(Columns.Pk_EscolaAcores, Value)
			End Set
		End Property
		
		<XmlAttribute("Ilha")> _
		Public Property Ilha As String 
			Get
				Return GetColumnValue(Of String)(Columns.Ilha)
			End Get
			Set
				SetColumnValue(Columns.Ilha, Value)
			End Set
		End Property
		
		<XmlAttribute("CodigoAgrupamento")> _
		Public Property CodigoAgrupamento As String 
			Get
				Return GetColumnValue(Of String)(Columns.CodigoAgrupamento)
			End Get
			Set
				SetColumnValue(Columns.CodigoAgrupamento, Value)
			End Set
		End Property
		
		<XmlAttribute("NomeAgrupamento")> _
		Public Property NomeAgrupamento As String 
			Get
				Return GetColumnValue(Of String)(Columns.NomeAgrupamento)
			End Get
			Set
				SetColumnValue(Columns.NomeAgrupamento, Value)
			End Set
		End Property
		
		<XmlAttribute("CodigoEscola")> _
		Public Property CodigoEscola As String 
			Get
				Return GetColumnValue(Of String)(Columns.CodigoEscola)
			End Get
			Set
				SetColumnValue(Columns.CodigoEscola, Value)
			End Set
		End Property
		
		<XmlAttribute("TipoEscola")> _
		Public Property TipoEscola As String 
			Get
				Return GetColumnValue(Of String)(Columns.TipoEscola)
			End Get
			Set
				SetColumnValue(Columns.TipoEscola, Value)
			End Set
		End Property
		
		<XmlAttribute("Escola")> _
		Public Property Escola As String 
			Get
				Return GetColumnValue(Of String)(Columns.Escola)
			End Get
			Set
				SetColumnValue(Columns.Escola, Value)
			End Set
		End Property
		
	#End Region
	
	
	
	
	
	'no foreign key tables defined (0)
	
	
	
	
	
	#Region "ObjectDataSource support"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varIlha As String,varCodigoAgrupamento As String,varNomeAgrupamento As String,varCodigoEscola As String,varTipoEscola As String,varEscola As String)
			' The key is left unset because the database fills it for this auto-increment column.
			Dim item As New EscolasAcore()
			
			item.Ilha = varIlha
			
			item.CodigoAgrupamento = varCodigoAgrupamento
			
			item.NomeAgrupamento = varNomeAgrupamento
			
			item.CodigoEscola = varCodigoEscola
			
			item.TipoEscola = varTipoEscola
			
			item.Escola = varEscola
			
	
			
			' Inside a web request the name passed to Save is the request user's; otherwise it is
			' the current thread principal's name.
			If System.Web.HttpContext.Current IsNot Nothing Then			
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_EscolaAcores As Integer,varIlha As String,varCodigoAgrupamento As String,varNomeAgrupamento As String,varCodigoEscola As String,varTipoEscola As String,varEscola As String)
			' The record is built from the arguments rather than loaded from the database, so its
			' values come only from these parameters.
			Dim item As New EscolasAcore()
			
				item.Pk_EscolaAcores = varPk_EscolaAcores
				
				item.Ilha = varIlha
				
				item.CodigoAgrupamento = varCodigoAgrupamento
				
				item.NomeAgrupamento = varNomeAgrupamento
				
				item.CodigoEscola = varCodigoEscola
				
				item.TipoEscola = varTipoEscola
				
				item.Escola = varEscola
				
			' With IsNew False, Save updates the row keyed by varPk_EscolaAcores instead of
			' inserting a new one.
			item.IsNew = False
			
			If System.Web.HttpContext.Current IsNot Nothing Then			
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region
	
	#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_EscolaAcoresColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the key only while GetTableSchema adds it first.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property IlhaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodigoAgrupamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeAgrupamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodigoEscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoEscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property EscolaColumn() As TableSchema.TableColumn
			Get
				' Escola is index 6, the last column added in GetTableSchema.
				Return Schema.Columns(6)
			End Get
		End Property
		
	#End Region
	
End Class

End Namespace
