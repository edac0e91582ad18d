' Maps the TabelaOrcamentos table in the dbo schema of the SubSonicProviderVencimentosP provider
' to an ActiveRecord type, one instance per row. The column layout is built once into a shared
' schema and registered with the provider, and every constructor, the Schema getter and
' CreateQuery go through that setup first. Properties read and write row values through
' GetColumnValue and SetColumnValue, using the name strings in the Columns structure, and each
' nullable non-string column gets a value property plus a HasValue companion. Shared Insert and
' Update fill a fresh instance from arguments and save it under the current user name, while the
' typed column accessors fetch schema columns by position.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic
Imports InovarMais.Core.Extensions
Imports System.ComponentModel.DataAnnotations
Namespace LorroTix.DALVENC

	#Region "TabelaOrcamento"
	''' <summary>
	''' This is an ActiveRecord class which wraps the tabelaorcamentos table.
	''' </summary>
	<System.Serializable()> _
	Public Class TabelaOrcamento
		Inherits ActiveRecord(Of TabelaOrcamento)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds a blank record: the schema is ensured first, then defaults are applied, then
		''' MarkNew flags the instance as not yet stored, so a later Save inserts.
		''' </summary>
		Public Sub New()

			' Must come first, because the default, load and property calls below work against the
			' shared column metadata; after the first call the IsSchemaInitialized guard makes
			' this cheap.
			SetSQLProps
			InitSetDefaults
			MarkNew()

		End Sub
		''' <summary>
		''' Alternative blank-record constructor: with True it applies the database defaults through
		''' ForceDefaults, and with False it applies no defaults at all, unlike the parameterless
		''' constructor, which always runs SetDefaults.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
			
		''' <summary>
		''' Shared by the parameterless, key and column-value constructors, so all three start from
		''' the same defaults before any load overwrites them.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		''' <summary>
		''' Loads an existing row by primary key; there is no MarkNew here, so the new-or-stored
		''' state is left to the load.
		''' </summary>
		Public Sub New(keyID as Object)

			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)

		End Sub

		''' <summary>
		''' Loads by an arbitrary column, where columnName is expected to be one of the Columns name
		''' strings, for example Columns.Designacao.
		''' </summary>
		Public Sub New(columnName as String, columnValue as Object)

			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)

		End Sub

		''' <summary>
		''' Single entry point for schema setup, used by every constructor and by the Schema getter.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema
		End Sub

		#End Region

		#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazy accessor: the first caller triggers the build, and later callers get the cached
	''' BaseSchema, so CreateQuery and the typed column properties work even before any instance
	''' exists.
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
	''' Builds the column list once, and the order of the Columns.Add calls fixes the positions 0 to
	''' 14 that the typed column properties below rely on, so inserting or moving a column here
	''' shifts every index after it.
	''' </summary>
	Private Shared Sub GetTableSchema()

			If Not IsSchemaInitialized Then
		'Schema declaration
		Dim schema As New TableSchema.Table("TabelaOrcamentos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
		schema.Columns = New TableSchema.TableColumnCollection()
		schema.SchemaName = "dbo"
		'columns

		Dim colvarId As New TableSchema.TableColumn(schema)
		' The database name is upper-case ID, which Columns.Id repeats; the property is called Id,
		' but lookups use this string.
		colvarId.ColumnName = "ID"
		colvarId.DataType = DbType.Int32
		' Zero length is used for every non-string column; only the AnsiString columns carry a
		' real limit.
		colvarId.MaxLength = 0
		' An identity key generated by the database, which is why Insert never assigns Id and
		' Update must receive it.
		colvarId.AutoIncrement = true
		colvarId.IsNullable = false
		colvarId.IsPrimaryKey = true
		colvarId.IsForeignKey = false
		colvarId.IsReadOnly = false
		
		schema.Columns.Add(colvarId)
		
		Dim colvarDocente As New TableSchema.TableColumn(schema)
		colvarDocente.ColumnName = "Docente"
		colvarDocente.DataType = DbType.Boolean
		colvarDocente.MaxLength = 0
		colvarDocente.AutoIncrement = false
		colvarDocente.IsNullable = true
		colvarDocente.IsPrimaryKey = false
		colvarDocente.IsForeignKey = false
		colvarDocente.IsReadOnly = false
		
		schema.Columns.Add(colvarDocente)
		
		Dim colvarTipoClassificacao As New TableSchema.TableColumn(schema)
		colvarTipoClassificacao.ColumnName = "TipoClassificacao"
		' AnsiString maps to non-Unicode text, and the 255 limit on the next line is the size the
		' provider uses for this column.
		colvarTipoClassificacao.DataType = DbType.AnsiString
		colvarTipoClassificacao.MaxLength = 255
		colvarTipoClassificacao.AutoIncrement = false
		colvarTipoClassificacao.IsNullable = true
		colvarTipoClassificacao.IsPrimaryKey = false
		colvarTipoClassificacao.IsForeignKey = false
		colvarTipoClassificacao.IsReadOnly = false
		
		schema.Columns.Add(colvarTipoClassificacao)
		
		Dim colvarClassificacaoEcon As New TableSchema.TableColumn(schema)
		colvarClassificacaoEcon.ColumnName = "ClassificacaoEcon"
		colvarClassificacaoEcon.DataType = DbType.AnsiString
		colvarClassificacaoEcon.MaxLength = 50
		colvarClassificacaoEcon.AutoIncrement = false
		colvarClassificacaoEcon.IsNullable = true
		colvarClassificacaoEcon.IsPrimaryKey = false
		colvarClassificacaoEcon.IsForeignKey = false
		colvarClassificacaoEcon.IsReadOnly = false
		
		schema.Columns.Add(colvarClassificacaoEcon)
		
		Dim colvarDesignacao As New TableSchema.TableColumn(schema)
		colvarDesignacao.ColumnName = "Designacao"
		colvarDesignacao.DataType = DbType.AnsiString
		colvarDesignacao.MaxLength = 255
		colvarDesignacao.AutoIncrement = false
		colvarDesignacao.IsNullable = true
		colvarDesignacao.IsPrimaryKey = false
		colvarDesignacao.IsForeignKey = false
		colvarDesignacao.IsReadOnly = false
		
		schema.Columns.Add(colvarDesignacao)
		
		Dim colvarConteudo As New TableSchema.TableColumn(schema)
		colvarConteudo.ColumnName = "Conteudo"
		colvarConteudo.DataType = DbType.AnsiString
		' Integer.MaxValue gives this text column no fixed length limit, unlike the other strings,
		' which cap at 255, 50 or 10.
		colvarConteudo.MaxLength = Integer.MaxValue
		colvarConteudo.AutoIncrement = false
		colvarConteudo.IsNullable = true
		colvarConteudo.IsPrimaryKey = false
		colvarConteudo.IsForeignKey = false
		colvarConteudo.IsReadOnly = false
		
		schema.Columns.Add(colvarConteudo)
		
		Dim colvarRetroactivo As New TableSchema.TableColumn(schema)
		colvarRetroactivo.ColumnName = "Retroactivo"
		colvarRetroactivo.DataType = DbType.Boolean
		colvarRetroactivo.MaxLength = 0
		colvarRetroactivo.AutoIncrement = false
		colvarRetroactivo.IsNullable = true
		colvarRetroactivo.IsPrimaryKey = false
		colvarRetroactivo.IsForeignKey = false
		colvarRetroactivo.IsReadOnly = false
		
		schema.Columns.Add(colvarRetroactivo)
		
		Dim colvarCapitulo As New TableSchema.TableColumn(schema)
		colvarCapitulo.ColumnName = "Capitulo"
		colvarCapitulo.DataType = DbType.AnsiString
		colvarCapitulo.MaxLength = 10
		colvarCapitulo.AutoIncrement = false
		colvarCapitulo.IsNullable = true
		colvarCapitulo.IsPrimaryKey = false
		colvarCapitulo.IsForeignKey = false
		colvarCapitulo.IsReadOnly = false
		
		schema.Columns.Add(colvarCapitulo)
		
		Dim colvarDivisao As New TableSchema.TableColumn(schema)
		colvarDivisao.ColumnName = "Divisao"
		colvarDivisao.DataType = DbType.AnsiString
		colvarDivisao.MaxLength = 10
		colvarDivisao.AutoIncrement = false
		colvarDivisao.IsNullable = true
		colvarDivisao.IsPrimaryKey = false
		colvarDivisao.IsForeignKey = false
		colvarDivisao.IsReadOnly = false
		
		schema.Columns.Add(colvarDivisao)
		
		Dim colvarSegurancaSocial As New TableSchema.TableColumn(schema)
		colvarSegurancaSocial.ColumnName = "SegurancaSocial"
		' Stored as a floating-point Double, so the matching property and its HasValue companion
		' use Nullable(Of Double).
		colvarSegurancaSocial.DataType = DbType.Double
		colvarSegurancaSocial.MaxLength = 0
		colvarSegurancaSocial.AutoIncrement = false
		colvarSegurancaSocial.IsNullable = true
		colvarSegurancaSocial.IsPrimaryKey = false
		colvarSegurancaSocial.IsForeignKey = false
		colvarSegurancaSocial.IsReadOnly = false
		
		schema.Columns.Add(colvarSegurancaSocial)
		
		Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
		colvarAnoCivil.ColumnName = "AnoCivil"
		colvarAnoCivil.DataType = DbType.Int32
		colvarAnoCivil.MaxLength = 0
		colvarAnoCivil.AutoIncrement = false
		colvarAnoCivil.IsNullable = true
		colvarAnoCivil.IsPrimaryKey = false
		colvarAnoCivil.IsForeignKey = false
		colvarAnoCivil.IsReadOnly = false
		
		schema.Columns.Add(colvarAnoCivil)
		
		Dim colvarPrivado As New TableSchema.TableColumn(schema)
		colvarPrivado.ColumnName = "Privado"
		colvarPrivado.DataType = DbType.Boolean
		colvarPrivado.MaxLength = 0
		colvarPrivado.AutoIncrement = false
		colvarPrivado.IsNullable = true
		colvarPrivado.IsPrimaryKey = false
		colvarPrivado.IsForeignKey = false
		colvarPrivado.IsReadOnly = false
		
		schema.Columns.Add(colvarPrivado)
		
		Dim colvarOrdem As New TableSchema.TableColumn(schema)
		colvarOrdem.ColumnName = "Ordem"
		colvarOrdem.DataType = DbType.Int32
		colvarOrdem.MaxLength = 0
		colvarOrdem.AutoIncrement = false
		colvarOrdem.IsNullable = true
		colvarOrdem.IsPrimaryKey = false
		colvarOrdem.IsForeignKey = false
		colvarOrdem.IsReadOnly = false
		
		schema.Columns.Add(colvarOrdem)
		
		Dim colvarAbreviatura As New TableSchema.TableColumn(schema)
		colvarAbreviatura.ColumnName = "Abreviatura"
		colvarAbreviatura.DataType = DbType.AnsiString
		colvarAbreviatura.MaxLength = 50
		colvarAbreviatura.AutoIncrement = false
		colvarAbreviatura.IsNullable = true
		colvarAbreviatura.IsPrimaryKey = false
		colvarAbreviatura.IsForeignKey = false
		colvarAbreviatura.IsReadOnly = false
		
		schema.Columns.Add(colvarAbreviatura)
		
		Dim colvarPorDefeitoNoVencimento As New TableSchema.TableColumn(schema)
		colvarPorDefeitoNoVencimento.ColumnName = "PorDefeitoNoVencimento"
		colvarPorDefeitoNoVencimento.DataType = DbType.Boolean
		colvarPorDefeitoNoVencimento.MaxLength = 0
		colvarPorDefeitoNoVencimento.AutoIncrement = false
		colvarPorDefeitoNoVencimento.IsNullable = true
		colvarPorDefeitoNoVencimento.IsPrimaryKey = false
		colvarPorDefeitoNoVencimento.IsForeignKey = false
		colvarPorDefeitoNoVencimento.IsReadOnly = false
		
		schema.Columns.Add(colvarPorDefeitoNoVencimento)
		
				' Caching BaseSchema here is what lets the Schema getter skip rebuilding, and the
				' registration below lets provider queries resolve TabelaOrcamentos by name.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("TabelaOrcamentos",schema)
			End If
		End Sub

	''' <summary>
	''' Goes through Schema rather than BaseSchema, so a query can be created before any instance
	''' has been constructed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
		#End Region

		#Region "Props"
	''' <summary>
	''' Id is not nullable in the schema, so it is read straight as Integer with no HasValue
	''' companion.
	''' </summary>
	<XmlAttribute("Id")> 
	Public Property Id As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Id, value)
		End Set
	End Property
	
	<XmlAttribute("Docente")> 
	Public Property Docente As Boolean
		Get
			' A database NULL comes back as False through GetValueOrDefault, so this property
			' alone cannot tell NULL from False; DocenteHasValue makes that distinction.
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Docente).GetValueOrDefault
		End Get
		Set(value As Boolean)
			SetColumnValue(Columns.Docente, value)
		End Set
	End Property
  
	''' <summary>
	''' Not serialized; it exists only to expose and control whether the nullable Docente column
	''' holds NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property DocenteHasValue As Boolean
		Get
		  Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Docente).HasValue
		End Get
		Set(value As Boolean)
			' The current value is read first so that setting True only fills a NULL column and
			' never overwrites a value that is already there.
			Dim sourceValue as System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Docente)
			If value = false Then 
				' False clears the column to NULL, whatever it held before.
				SetColumnValue(Columns.Docente, Nothing)
			Else 
				' Example: with the column NULL, setting True stores False, so Docente then reads
				' False and DocenteHasValue reads True; with the column already True, setting True
				' changes nothing.
				If value = true AndAlso sourceValue.HasValue = false Then
				 SetColumnValue(Columns.Docente, false)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("TipoClassificacao")> 
	Public Property TipoClassificacao As String
		Get
			Return GetColumnValue(Of String)(Columns.TipoClassificacao)
		End Get
		Set(value As String)
			SetColumnValue(Columns.TipoClassificacao, value)
		End Set
	End Property
	
	<XmlAttribute("ClassificacaoEcon")> 
	Public Property ClassificacaoEcon As String
		Get
			Return GetColumnValue(Of String)(Columns.ClassificacaoEcon)
		End Get
		Set(value As String)
			SetColumnValue(Columns.ClassificacaoEcon, value)
		End Set
	End Property
	
	<XmlAttribute("Designacao")> 
	Public Property Designacao As String
		Get
			Return GetColumnValue(Of String)(Columns.Designacao)
		End Get
		Set(value As String)
			SetColumnValue(Columns.Designacao, value)
		End Set
	End Property
	
	<XmlAttribute("Conteudo")> 
	Public Property Conteudo As String
		Get
			Return GetColumnValue(Of String)(Columns.Conteudo)
		End Get
		Set(value As String)
			SetColumnValue(Columns.Conteudo, value)
		End Set
	End Property
	
	<XmlAttribute("Retroactivo")> 
	Public Property Retroactivo As Boolean
		Get
			' Same NULL-to-False reading as Docente, so use RetroactivoHasValue when NULL matters.
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Retroactivo).GetValueOrDefault
		End Get
		Set(value As Boolean)
			SetColumnValue(Columns.Retroactivo, value)
		End Set
	End Property
  
	<XmlIgnore()> _
	Public Property RetroactivoHasValue As Boolean
		Get
		  Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Retroactivo).HasValue
		End Get
		Set(value As Boolean)
			' Same rules as DocenteHasValue: False stores NULL, and True on a NULL column stores
			' False.
			Dim sourceValue as System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Retroactivo)
			If value = false Then 
				SetColumnValue(Columns.Retroactivo, Nothing)
			Else 
				If value = true AndAlso sourceValue.HasValue = false Then
				 SetColumnValue(Columns.Retroactivo, false)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("Capitulo")> 
	Public Property Capitulo As String
		Get
			Return GetColumnValue(Of String)(Columns.Capitulo)
		End Get
		Set(value As String)
			SetColumnValue(Columns.Capitulo, value)
		End Set
	End Property
	
	<XmlAttribute("Divisao")> 
	Public Property Divisao As String
		Get
			Return GetColumnValue(Of String)(Columns.Divisao)
		End Get
		Set(value As String)
			SetColumnValue(Columns.Divisao, value)
		End Set
	End Property
	
	<XmlAttribute("SegurancaSocial")> 
	Public Property SegurancaSocial As Double
		Get
			' A NULL social-security value reads as 0.0, which cannot be told apart from a stored
			' zero without SegurancaSocialHasValue.
			Return GetColumnValue(Of System.Nullable(Of Double))(Columns.SegurancaSocial).GetValueOrDefault
		End Get
		Set(value As Double)
			SetColumnValue(Columns.SegurancaSocial, value)
		End Set
	End Property
  
	<XmlIgnore()> _
	Public Property SegurancaSocialHasValue As Boolean
		Get
		  Return GetColumnValue(Of System.Nullable(Of Double))(Columns.SegurancaSocial).HasValue
		End Get
		Set(value As Boolean)
			Dim sourceValue as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SegurancaSocial)
			If value = false Then 
				SetColumnValue(Columns.SegurancaSocial, Nothing)
			Else 
				If value = true AndAlso sourceValue.HasValue = false Then
				 ' Marking the value as present on a NULL column stores 0, so SegurancaSocial then
				 ' reads 0.0 and HasValue reads True.
				 SetColumnValue(Columns.SegurancaSocial, 0)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("AnoCivil")> 
	Public Property AnoCivil As Integer
		Get
			' NULL reads as 0 here, which would otherwise look like a real year value of zero.
			Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil).GetValueOrDefault
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.AnoCivil, value)
		End Set
	End Property
  
	<XmlIgnore()> _
	Public Property AnoCivilHasValue As Boolean
		Get
		  Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil).HasValue
		End Get
		Set(value As Boolean)
			Dim sourceValue as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil)
			If value = false Then 
				SetColumnValue(Columns.AnoCivil, Nothing)
			Else 
				If value = true AndAlso sourceValue.HasValue = false Then
				 ' A NULL AnoCivil becomes 0 when marked present; an existing year is kept.
				 SetColumnValue(Columns.AnoCivil, 0)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("Privado")> 
	Public Property Privado As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Privado).GetValueOrDefault
		End Get
		Set(value As Boolean)
			SetColumnValue(Columns.Privado, value)
		End Set
	End Property
  
	<XmlIgnore()> _
	Public Property PrivadoHasValue As Boolean
		Get
		  Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Privado).HasValue
		End Get
		Set(value As Boolean)
			Dim sourceValue as System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Privado)
			If value = false Then 
				SetColumnValue(Columns.Privado, Nothing)
			Else 
				If value = true AndAlso sourceValue.HasValue = false Then
				 SetColumnValue(Columns.Privado, false)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("Ordem")> 
	Public Property Ordem As Integer
		Get
			' NULL reads as 0, so a record with no order and one with order 0 look the same
			' through this property alone.
			Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem).GetValueOrDefault
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Ordem, value)
		End Set
	End Property
  
	<XmlIgnore()> _
	Public Property OrdemHasValue As Boolean
		Get
		  Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem).HasValue
		End Get
		Set(value As Boolean)
			Dim sourceValue as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
			If value = false Then 
				SetColumnValue(Columns.Ordem, Nothing)
			Else 
				If value = true AndAlso sourceValue.HasValue = false Then
				 ' A NULL Ordem becomes 0 when marked present; an existing order value is kept.
				 SetColumnValue(Columns.Ordem, 0)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("Abreviatura")> 
	Public Property Abreviatura As String
		Get
			Return GetColumnValue(Of String)(Columns.Abreviatura)
		End Get
		Set(value As String)
			SetColumnValue(Columns.Abreviatura, value)
		End Set
	End Property
	
	<XmlAttribute("PorDefeitoNoVencimento")> 
	Public Property PorDefeitoNoVencimento As Boolean
		Get
			' NULL reads as False, like the other Boolean columns; PorDefeitoNoVencimentoHasValue
			' tells the two apart.
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PorDefeitoNoVencimento).GetValueOrDefault
		End Get
		Set(value As Boolean)
			SetColumnValue(Columns.PorDefeitoNoVencimento, value)
		End Set
	End Property
  
	<XmlIgnore()> _
	Public Property PorDefeitoNoVencimentoHasValue As Boolean
		Get
		  Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PorDefeitoNoVencimento).HasValue
		End Get
		Set(value As Boolean)
			Dim sourceValue as System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PorDefeitoNoVencimento)
			If value = false Then 
				SetColumnValue(Columns.PorDefeitoNoVencimento, Nothing)
			Else 
				If value = true AndAlso sourceValue.HasValue = false Then
				 SetColumnValue(Columns.PorDefeitoNoVencimento, false)
				End If
			End If
		End Set
	End Property
	
		#End Region

		#Region "Columns Struct"
		''' <summary>
		''' Holds the column name strings used as keys by every property getter and setter, and each
		''' string must equal the ColumnName given in the schema build.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			
			''' <summary>
			''' Keeps the upper-case database spelling ID, not the property name Id.
			''' </summary>
			Public Shared Id As String = "ID"
			Public Shared Docente As String = "Docente"
			Public Shared TipoClassificacao As String = "TipoClassificacao"
			Public Shared ClassificacaoEcon As String = "ClassificacaoEcon"
			Public Shared Designacao As String = "Designacao"
			Public Shared Conteudo As String = "Conteudo"
			Public Shared Retroactivo As String = "Retroactivo"
			Public Shared Capitulo As String = "Capitulo"
			Public Shared Divisao As String = "Divisao"
			Public Shared SegurancaSocial As String = "SegurancaSocial"
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared Privado As String = "Privado"
			Public Shared Ordem As String = "Ordem"
			Public Shared Abreviatura As String = "Abreviatura"
			Public Shared PorDefeitoNoVencimento As String = "PorDefeitoNoVencimento"
		End Structure
		#End Region

#Region "Insert Metodo"
		''' <summary>
		''' Insert an instance of TabelaOrcamento class.
		''' </summary>
		''' <param name="varTipoClassificacao"></param>
		''' <param name="varDesignacao"></param>
		''' <param name="varConteudo"></param>
		''' <param name="varAbreviatura"></param>
		''' <remarks></remarks>
		Public Shared Sub Insert(varDocente As Boolean,varTipoClassificacao As String,varClassificacaoEcon As String,varDesignacao As String,varConteudo As String,varRetroactivo As Boolean,varCapitulo As String,varDivisao As String,varSegurancaSocial As Double,varAnoCivil As Integer,varPrivado As Boolean,varOrdem As Integer,varAbreviatura As String,varPorDefeitoNoVencimento As Boolean)
			' The parameterless constructor marks the instance new, so the Save calls below insert
			' a row, and Id is left to the identity column.
			Dim item As New TabelaOrcamento()
				
			' Assigning through the plain value properties always stores a value, so Insert never
			' writes NULL to the nullable columns; for example, a varAnoCivil of 0 is saved as 0,
			' not NULL.
			item.Docente = varDocente
				
			item.TipoClassificacao = varTipoClassificacao
				
			item.ClassificacaoEcon = varClassificacaoEcon
				
			item.Designacao = varDesignacao
				
			item.Conteudo = varConteudo
				
			item.Retroactivo = varRetroactivo
				
			item.Capitulo = varCapitulo
				
			item.Divisao = varDivisao
				
			item.SegurancaSocial = varSegurancaSocial
				
			item.AnoCivil = varAnoCivil
				
			item.Privado = varPrivado
				
			item.Ordem = varOrdem
				
			item.Abreviatura = varAbreviatura
				
			item.PorDefeitoNoVencimento = varPorDefeitoNoVencimento
			
			' The audit user name passed to Save comes from the web request user when a request
			' context exists, and otherwise from the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
				
		End Sub
		
#End Region
	
#Region "Update Metodo"
		''' <summary>
		''' Updates an instance of TabelaOrcamento class.
		''' </summary>
		''' <param name="varId"></param>
		''' <param name="varTipoClassificacao"></param>
		''' <param name="varDesignacao"></param>
		''' <param name="varConteudo"></param>
		''' <param name="varAbreviatura"></param>
		''' <remarks></remarks>
		Public Shared Sub Update(varId As Integer,varDocente As Boolean,varTipoClassificacao As String,varClassificacaoEcon As String,varDesignacao As String,varConteudo As String,varRetroactivo As Boolean,varCapitulo As String,varDivisao As String,varSegurancaSocial As Double,varAnoCivil As Integer,varPrivado As Boolean,varOrdem As Integer,varAbreviatura As String,varPorDefeitoNoVencimento As Boolean)
			' Builds an instance without loading the existing row, so every column of the row is
			' overwritten with these arguments, including a False or 0 where the row held NULL.
			Dim item As New TabelaOrcamento()
				
			' Id is the only key for the update, so it must name an existing row.
			item.Id = varId
				
			item.Docente = varDocente
				
			item.TipoClassificacao = varTipoClassificacao
				
			item.ClassificacaoEcon = varClassificacaoEcon
				
			item.Designacao = varDesignacao
				
			item.Conteudo = varConteudo
				
			item.Retroactivo = varRetroactivo
				
			item.Capitulo = varCapitulo
				
			item.Divisao = varDivisao
				
			item.SegurancaSocial = varSegurancaSocial
				
			item.AnoCivil = varAnoCivil
				
			item.Privado = varPrivado
				
			item.Ordem = varOrdem
				
			item.Abreviatura = varAbreviatura
				
			item.PorDefeitoNoVencimento = varPorDefeitoNoVencimento
			' Flips the new flag set by the parameterless constructor, so Save issues an update
			' for the given Id instead of an insert.
			item.IsNew = false
			
			' Same choice of audit user as in Insert: the request user if a web context exists,
			' otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
			
		End Sub
		
#End Region

#Region "Typed Columns"
		''' <summary>
		''' These accessors fetch columns by position, not by name, and ID is position 0 because it
		''' was added first in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property DocenteColumn() As TableSchema.TableColumn
			Get
				' Position 1 is Docente, the second column added in GetTableSchema.
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property TipoClassificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property ClassificacaoEconColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property ConteudoColumn() As TableSchema.TableColumn
			Get
				' Position 5 is Conteudo, the unbounded text column.
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property RetroactivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property CapituloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property DivisaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property SegurancaSocialColumn() As TableSchema.TableColumn
			Get
				' Position 9 is SegurancaSocial, the Double column.
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property PrivadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				' Position 12 is Ordem, added right after Privado.
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		''' <summary>
		''' Position 14 is the last of the 15 columns added, so PorDefeitoNoVencimento must remain
		''' the final Add call for this index to hold.
		''' </summary>
		Public Shared ReadOnly Property PorDefeitoNoVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
#End Region

	End Class

#End Region

End Namespace
