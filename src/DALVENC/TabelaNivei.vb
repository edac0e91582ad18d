' Maps one row of the dbo TabelaNiveis table onto a SubSonic ActiveRecord, with one typed property
' per column. Each constructor first builds the shared table schema once and registers it with the
' SubSonicProviderVencimentosP provider, so later queries and property access can resolve column
' names. Properties read and write through the base class's column store, using the names in the
' nested Columns structure. The numeric ones turn database NULL into 0, and companion HasValue
' properties let callers see or set NULL. The shared Insert and Update methods build a record from
' their arguments and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the TabelaNiveis table.
	''' </summary>
	<Serializable()> _
	Public Class TabelaNivei
		Inherits ActiveRecord(Of TabelaNivei)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record with the base class defaults applied and marks it new, so a
		''' later Save inserts it.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		
		''' <summary>
		''' Unlike the parameterless constructor, defaults are applied here only when
		''' useDatabaseDefaults is True, through ForceDefaults; with False the record is marked new
		''' with no defaults set.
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
		''' Loads the row whose primary key (ID) equals keyID; the defaults are set before the load
		''' runs.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads by matching columnName to columnValue instead of by key; columnName should be one
		''' of the names held in Columns.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Runs first in every constructor, so the schema exists before any column value is read or
		''' written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first use while BaseSchema is still Nothing, so shared callers such
		''' as CreateQuery and the column accessors work before any instance has been created.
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
		''' The IsSchemaInitialized guard makes the build run once. The nine columns are added in a
		''' fixed order that the positional accessors IdColumn through OrdemColumn rely on, so
		''' adding, removing or reordering a column here must be matched there.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("TabelaNiveis", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				
				' ID is the auto-incremented primary key, so the database supplies its value on
				' insert and Insert never sets it.
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarId)
				
				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 255
				colvarDescricao.AutoIncrement = false
				colvarDescricao.IsNullable = true
				colvarDescricao.IsPrimaryKey = false
				colvarDescricao.IsForeignKey = false
				colvarDescricao.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarDescricao)
				
				Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.AnsiString
				colvarTipo.MaxLength = 50
				colvarTipo.AutoIncrement = false
				colvarTipo.IsNullable = true
				colvarTipo.IsPrimaryKey = false
				colvarTipo.IsForeignKey = false
				colvarTipo.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarTipo)
				
				Dim colvarTempoServico As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarTempoServico.ColumnName = "TempoServico"
				colvarTempoServico.DataType = DbType.Int32
				colvarTempoServico.MaxLength = 0
				colvarTempoServico.AutoIncrement = false
				colvarTempoServico.IsNullable = true
				colvarTempoServico.IsPrimaryKey = false
				colvarTempoServico.IsForeignKey = false
				colvarTempoServico.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarTempoServico)
				
				Dim colvarNivel As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarNivel.ColumnName = "Nivel"
				colvarNivel.DataType = DbType.AnsiString
				colvarNivel.MaxLength = 50
				colvarNivel.AutoIncrement = false
				colvarNivel.IsNullable = true
				colvarNivel.IsPrimaryKey = false
				colvarNivel.IsForeignKey = false
				colvarNivel.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarNivel)
				
				' MaxLength 2147483647 is Int32.MaxValue, the largest length the column can
				' declare, unlike the 255 and 50 limits on the other text columns.
				Dim colvarCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCategoria.ColumnName = "Categoria"
				colvarCategoria.DataType = DbType.AnsiString
				colvarCategoria.MaxLength = 2147483647
				colvarCategoria.AutoIncrement = false
				colvarCategoria.IsNullable = true
				colvarCategoria.IsPrimaryKey = false
				colvarCategoria.IsForeignKey = false
				colvarCategoria.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarCategoria)
				
				' Valor and ValorHoraSemanal are declared as nullable DbType.Double, matching the
				' Double properties below.
				Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = false
				colvarValor.IsNullable = true
				colvarValor.IsPrimaryKey = false
				colvarValor.IsForeignKey = false
				colvarValor.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarValor)
				
				Dim colvarValorHoraSemanal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarValorHoraSemanal.ColumnName = "ValorHoraSemanal"
				colvarValorHoraSemanal.DataType = DbType.Double
				colvarValorHoraSemanal.MaxLength = 0
				colvarValorHoraSemanal.AutoIncrement = false
				colvarValorHoraSemanal.IsNullable = true
				colvarValorHoraSemanal.IsPrimaryKey = false
				colvarValorHoraSemanal.IsForeignKey = false
				colvarValorHoraSemanal.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarValorHoraSemanal)
				
				Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarOrdem.ColumnName = "Ordem"
				colvarOrdem.DataType = DbType.Int32
				colvarOrdem.MaxLength = 0
				colvarOrdem.AutoIncrement = false
				colvarOrdem.IsNullable = true
				colvarOrdem.IsPrimaryKey = false
				colvarOrdem.IsForeignKey = false
				colvarOrdem.IsReadOnly = false
				
					
				tblSchema.Columns.Add(colvarOrdem)
				
				' BaseSchema is set before registration; the provider stores the schema under the
				' table name so that queries built by name can look it up.
				BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("TabelaNiveis",tblSchema)
			End If
		End Sub
		
		''' <summary>
		''' Reading Schema here builds it if needed, so a query can be created without first
		''' constructing a record.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The key is read as a plain Integer, since ID is not nullable.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set (value As System.Int32)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
			
		<XmlAttribute("Descricao")> _
		Public Property Descricao As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set (value As System.String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property
			
		<XmlAttribute("Tipo")> _
		Public Property Tipo As String
			Get
				Return GetColumnValue(Of String)(Columns.Tipo)
			End Get
			Set (value As System.String)
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property
			
		<XmlAttribute("TempoServico")> _
		Public Property TempoServico As Integer
			Get
				' A NULL TempoServico reads as 0, so this getter cannot tell NULL from a stored
				' zero; TempoServicoHasValue can.
				Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TempoServico)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set (value As System.Int32)
				SetColumnValue(Columns.TempoServico, value)
			End Set
		End Property
			
		''' <summary>
		''' Reading tests for NULL. Setting False stores NULL; setting True stores 0 only when the
		''' column is NULL and otherwise leaves the value alone. For example, with TempoServico
		''' NULL, setting True makes TempoServico read 0 and this property read True.
		''' </summary>
		<XmlIgnore()>  _
		Public Property TempoServicoHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.TempoServico) IsNot Nothing
			End Get
			Set (ByVal value As Boolean )
				Dim hasValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.TempoServico) 
				If Not (value) Then
					SetColumnValue(Columns.TempoServico, Nothing)
				Else
					' Is binds tighter than And, so this reads as value And (hasValue Is Nothing);
					' value is always True in this branch.
					If (value And hasValue Is Nothing) Then
						SetColumnValue(Columns.TempoServico, 0)
					Else
						'don't modify it. It's already not null
					End If
				End If
			End Set
		End Property
		<XmlAttribute("Nivel")> _
		Public Property Nivel As String
			Get
				Return GetColumnValue(Of String)(Columns.Nivel)
			End Get
			Set (value As System.String)
				SetColumnValue(Columns.Nivel, value)
			End Set
		End Property
			
		<XmlAttribute("Categoria")> _
		Public Property Categoria As String
			Get
				Return GetColumnValue(Of String)(Columns.Categoria)
			End Get
			Set (value As System.String)
				SetColumnValue(Columns.Categoria, value)
			End Set
		End Property
			
		<XmlAttribute("Valor")> _
		Public Property Valor As Double
			Get
				' Uses the same NULL-to-0 mapping as TempoServico; check ValorHasValue to tell
				' NULL from 0.0.
				Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set (value As System.Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
			
		''' <summary>
		''' Follows the same rules as TempoServicoHasValue, storing 0 when switched on from NULL.
		''' </summary>
		<XmlIgnore()>  _
		Public Property ValorHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor) IsNot Nothing
			End Get
			Set (ByVal value As Boolean )
				Dim hasValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor) 
				If Not (value) Then
					SetColumnValue(Columns.Valor, Nothing)
				Else
					If (value And hasValue Is Nothing) Then
						SetColumnValue(Columns.Valor, 0)
					Else
						'don't modify it. It's already not null
					End If
				End If
			End Set
		End Property
		<XmlAttribute("ValorHoraSemanal")> _
		Public Property ValorHoraSemanal As Double
			Get
				' NULL reads as 0; ValorHoraSemanalHasValue tells the two apart.
				Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraSemanal)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set (value As System.Double)
				SetColumnValue(Columns.ValorHoraSemanal, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property ValorHoraSemanalHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraSemanal) IsNot Nothing
			End Get
			Set (ByVal value As Boolean )
				Dim hasValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraSemanal) 
				If Not (value) Then
					SetColumnValue(Columns.ValorHoraSemanal, Nothing)
				Else
					If (value And hasValue Is Nothing) Then
						SetColumnValue(Columns.ValorHoraSemanal, 0)
					Else
						'don't modify it. It's already not null
					End If
				End If
			End Set
		End Property
		<XmlAttribute("Ordem")> _
		Public Property Ordem As Integer
			Get
				' NULL reads as 0; OrdemHasValue tells the two apart.
				Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set (value As System.Int32)
				SetColumnValue(Columns.Ordem, value)
			End Set
		End Property
			
		<XmlIgnore()>  _
		Public Property OrdemHasValue As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem) IsNot Nothing
			End Get
			Set (ByVal value As Boolean )
				Dim hasValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem) 
				If Not (value) Then
					SetColumnValue(Columns.Ordem, Nothing)
				Else
					If (value And hasValue Is Nothing) Then
						SetColumnValue(Columns.Ordem, 0)
					Else
						'don't modify it. It's already not null
					End If
				End If
			End Set
		End Property
		
		#End Region
		
		
		
		#Region "Methods"
		
			''' <summary>
			''' Every numeric argument is non-nullable, so this method stores 0 rather than NULL for
			''' those columns. To insert NULL, build a record and set the matching HasValue property
			''' to False before saving.
			''' </summary>
			Public Shared Sub Insert(varDescricao as String,varTipo as String,varTempoServico as Integer,varNivel as String,varCategoria as String,varValor as Double,varValorHoraSemanal as Double,varOrdem as Integer)
				Dim item As New TabelaNivei()
		
				item.Descricao = varDescricao
		
				item.Tipo = varTipo
		
				item.TempoServico = varTempoServico
		
				item.Nivel = varNivel
		
				item.Categoria = varCategoria
		
				item.Valor = varValor
		
				item.ValorHoraSemanal = varValorHoraSemanal
		
				item.Ordem = varOrdem
		
			' Inside a web request the name comes from the user of HttpContext.Current; outside
			' one, it comes from the thread's current principal. Either name is passed to Save.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If 
			End Sub
		
			''' <summary>
			''' The record is not loaded first. Every non-key column is assigned from the arguments,
			''' so the row identified by varId takes exactly these values, with 0 in place of NULL
			''' for the numeric columns.
			''' </summary>
			Public Shared Sub Update(varId as Integer,varDescricao as String,varTipo as String,varTempoServico as Integer,varNivel as String,varCategoria as String,varValor as Double,varValorHoraSemanal as Double,varOrdem as Integer)
				Dim item As New TabelaNivei()
		
					item.Id = varId
		
					item.Descricao = varDescricao
		
					item.Tipo = varTipo
		
					item.TempoServico = varTempoServico
		
					item.Nivel = varNivel
		
					item.Categoria = varCategoria
		
					item.Valor = varValor
		
					item.ValorHoraSemanal = varValorHoraSemanal
		
					item.Ordem = varOrdem
		
					' The constructor marked the record new; clearing IsNew makes Save update the
					' row with key varId instead of inserting a new one.
					item.IsNew = False
		
						If System.Web.HttpContext.Current IsNot Nothing Then
							item.Save(System.Web.HttpContext.Current.User.Identity.Name)
						Else
							item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
						End If 
			End Sub
		
		#End Region
	
		#Region "Columns Struct"
		''' <summary>
		''' Each accessor indexes Schema.Columns by position, so index 0 is ID and 8 is Ordem only
		''' while GetTableSchema adds the columns in that order.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property TempoServicoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property NivelColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorHoraSemanalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region	
		
		#Region "Columns Struct"
	''' <summary>
	''' Holds the column names as shared strings used by every property getter and setter; each must
	''' equal the ColumnName given in GetTableSchema.
	''' </summary>
	Public Structure Columns 
		
		 ''' <summary>
		 ''' A VB structure must declare at least one instance field or non-custom event, and this
		 ''' field provides it.
		 ''' </summary>
		 Public x As Integer
		 Public Shared Id As String = "ID"
		 Public Shared Descricao As String = "Descricao"
		 Public Shared Tipo As String = "Tipo"
		 Public Shared TempoServico As String = "TempoServico"
		 Public Shared Nivel As String = "Nivel"
		 Public Shared Categoria As String = "Categoria"
		 Public Shared Valor As String = "Valor"
		 Public Shared ValorHoraSemanal As String = "ValorHoraSemanal"
		 Public Shared Ordem As String = "Ordem"
	End Structure
	
		#End Region
	End Class
End Namespace
