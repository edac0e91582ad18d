' Maps the EscolasPrivado_MISI table onto a SubSonic ActiveRecord, EscolasPrivado_Misi, and adds
' EscolasPrivado_MisiCollection, which can prune its loaded items in memory. The record builds its
' four-column schema once through SetSQLProps and registers it with the SubSonicProviderMISI
' provider. It accesses columns by the names in its Columns structure. Filter checks each item
' against the collection's stored conditions by reflecting on property names, so a condition on
' column DRE reaches the Dre property through the case-insensitive lookup. Insert and Update save
' a record built from their arguments under the current user's name.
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
	''' Strongly-typed collection for the EscolasPrivado_Misi class.
	''' </summary>
	<Serializable> _
	Public Class EscolasPrivado_MisiCollection
		Inherits ActiveList(Of EscolasPrivado_Misi, EscolasPrivado_MisiCollection)
		
		''' <summary>
		''' Removes each item that fails any Equals condition in wheres and returns this same
		''' collection. For example, with conditions Dre = "X" and Codigo = "1", an item with Dre
		''' "X" but Codigo "2" is removed. Other comparison kinds do not cause removal.
		''' </summary>
		Public Function Filter() As EscolasPrivado_MisiCollection
			' Counting down keeps the indexes of unvisited items valid as items are removed.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As EscolasPrivado_Misi = Me(i)
				For Each Where As Where In Me.wheres
					Dim remove As Boolean = False
					' Property lookup ignores case, so Where.ColumnName must equal a property
					' name apart from case.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If pi.CanRead Then
						Dim propertyValue As Object = pi.GetValue(item, Nothing)
						Select Case Where.Comparison
							Case Comparison.Equals
								' Object.Equals needs matching types as well as values, and
								' Nothing equals only Nothing.
								If Not Object.Equals(propertyValue, Where.ParameterValue) Then
									remove = True
								End If
						End Select
					End If

					If remove Then
						Me.Remove(item)
						' Stops checking further conditions once the item has been removed.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function


	End Class

	''' <summary>
	''' An ActiveRecord class which wraps the EscolasPrivado_MISI table.
	''' </summary>
	<Serializable> _
	Public Class EscolasPrivado_Misi
		Inherits ActiveRecord(Of EscolasPrivado_Misi)
	
	#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a blank record with SetDefaults applied and marked new, so Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' ForceDefaults is used only when asked for; False leaves the record with no defaults
		''' applied.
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
		''' Loads by primary key once the schema is in place.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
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
		''' Builds the schema lazily, so shared members work before any instance exists.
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
			' One-time build; later calls reuse BaseSchema. The provider name here must match the
			' one used in AddSchema below.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("EscolasPrivado_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkEscolasPrivadoMISI As New TableSchema.TableColumn(schema)
				' The add order sets the indexes used by the Typed Columns properties: key 0,
				' Codigo 1, Designacao 2, DRE 3.
				colvarPkEscolasPrivadoMISI.ColumnName = "PK_EscolasPrivadoMISI"
				colvarPkEscolasPrivadoMISI.DataType = DbType.Int32
				colvarPkEscolasPrivadoMISI.MaxLength = 0
				colvarPkEscolasPrivadoMISI.AutoIncrement = True
				colvarPkEscolasPrivadoMISI.IsNullable = False
				colvarPkEscolasPrivadoMISI.IsPrimaryKey = True
				colvarPkEscolasPrivadoMISI.IsForeignKey = False
				colvarPkEscolasPrivadoMISI.IsReadOnly = False
				
				schema.Columns.Add(colvarPkEscolasPrivadoMISI)
				
				Dim colvarCodigo As New TableSchema.TableColumn(schema)
				colvarCodigo.ColumnName = "Codigo"
				colvarCodigo.DataType = DbType.AnsiString
				colvarCodigo.MaxLength = 50
				colvarCodigo.AutoIncrement = False
				colvarCodigo.IsNullable = True
				colvarCodigo.IsPrimaryKey = False
				colvarCodigo.IsForeignKey = False
				colvarCodigo.IsReadOnly = False
				
				schema.Columns.Add(colvarCodigo)
				
				Dim colvarDesignacao As New TableSchema.TableColumn(schema)
				colvarDesignacao.ColumnName = "Designacao"
				colvarDesignacao.DataType = DbType.AnsiString
				colvarDesignacao.MaxLength = 255
				colvarDesignacao.AutoIncrement = False
				colvarDesignacao.IsNullable = True
				colvarDesignacao.IsPrimaryKey = False
				colvarDesignacao.IsForeignKey = False
				colvarDesignacao.IsReadOnly = False
				
				schema.Columns.Add(colvarDesignacao)
				
				Dim colvarDre As New TableSchema.TableColumn(schema)
				' The column is DRE in upper case, while the property and XML attribute are Dre;
				' Columns.Dre holds the column spelling that GetColumnValue needs.
				colvarDre.ColumnName = "DRE"
				colvarDre.DataType = DbType.AnsiString
				colvarDre.MaxLength = 100
				colvarDre.AutoIncrement = False
				colvarDre.IsNullable = True
				colvarDre.IsPrimaryKey = False
				colvarDre.IsForeignKey = False
				colvarDre.IsReadOnly = False
				
				schema.Columns.Add(colvarDre)
				
				BaseSchema = schema
				' add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderMISI").AddSchema("EscolasPrivado_MISI",schema)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
	#End Region
	
		
	#Region "Columns Struct"
	Public Structure Columns
		
		Dim x As Integer
				
		''' <summary>
		''' x satisfies Visual Basic's rule that a structure has an instance member; the shared
		''' fields hold the column names exactly as in the table.
		''' </summary>
		Public Shared Pk_EscolasPrivadoMISI As String = "PK_EscolasPrivadoMISI"
		Public Shared Codigo As String = "Codigo"
		Public Shared Designacao As String = "Designacao"
		Public Shared Dre As String = "DRE"
	End Structure
	
	#End Region
		
	#Region "Props"
		
		<XmlAttribute("Pk_EscolasPrivadoMISI")> _
		Public Property Pk_EscolasPrivadoMISI As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_EscolasPrivadoMISI)
			End Get
			Set
				SetColumnValue(Columns.Pk_EscolasPrivadoMISI, Value)
			End Set
		End Property
		
		<XmlAttribute("Codigo")> _
		Public Property Codigo As String 
			Get
				Return GetColumnValue(Of String)(Columns.Codigo)
			End Get
			Set
				SetColumnValue(Columns.Codigo, Value)
			End Set
		End Property
		
		<XmlAttribute("Designacao")> _
		Public Property Designacao As String 
			Get
				Return GetColumnValue(Of String)(Columns.Designacao)
			End Get
			Set
				SetColumnValue(Columns.Designacao, Value)
			End Set
		End Property
		
		<XmlAttribute("Dre")> _
		Public Property Dre As String 
			Get
				Return GetColumnValue(Of String)(Columns.Dre)
			End Get
			Set
				SetColumnValue(Columns.Dre, Value)
			End Set
		End Property
		
	#End Region
	
	
	
	
	
	'no foreign key tables defined (0)
	
	
	
	
	
	#Region "ObjectDataSource support"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varCodigo As String,varDesignacao As String,varDre As String)
			Dim item As New EscolasPrivado_Misi()
			
			item.Codigo = varCodigo
			
			item.Designacao = varDesignacao
			
			item.Dre = varDre
			
	
			
			' Web requests save under the request user's name; other callers use the thread
			' principal's name.
			If System.Web.HttpContext.Current IsNot Nothing Then			
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_EscolasPrivadoMISI As Integer,varCodigo As String,varDesignacao As String,varDre As String)
			Dim item As New EscolasPrivado_Misi()
			
				' The key set here selects which row Save updates once IsNew is cleared.
				item.Pk_EscolasPrivadoMISI = varPk_EscolasPrivadoMISI
				
				item.Codigo = varCodigo
				
				item.Designacao = varDesignacao
				
				item.Dre = varDre
				
			' Without this, the record stays marked new from its constructor and Save would insert
			' it.
			item.IsNew = False
			
			If System.Web.HttpContext.Current IsNot Nothing Then			
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region
	
	#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_EscolasPrivadoMISIColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DreColumn() As TableSchema.TableColumn
			Get
				' Index 3 is DRE, the last column added in GetTableSchema.
				Return Schema.Columns(3)
			End Get
		End Property
		
	#End Region
	
End Class

End Namespace
