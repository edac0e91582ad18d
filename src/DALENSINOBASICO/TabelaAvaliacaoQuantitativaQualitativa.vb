' Maps the dbo table D_TabelaAvaliacaoQuantitativaQualitativa to a SubSonic ActiveRecord, so one
' instance holds one row. Every constructor and the shared Schema property first run SetSQLProps,
' which builds the column schema once and registers it with the SubSonicProviderEnsinoBasico
' provider. Loading, defaults, queries and the index-based column accessors all depend on that
' schema. Typed properties read and write row values through GetColumnValue and SetColumnValue,
' keyed by the names in Columns, and turn null values into fixed placeholders; paired HasValue
' properties expose and control the null state. Shared Insert and Update build a record from plain
' arguments and save it under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the D_TabelaAvaliacaoQuantitativaQualitativa table.
	''' </summary>
	<Serializable()> _
	Public Class TabelaAvaliacaoQuantitativaQualitativa
		Inherits ActiveRecord(Of TabelaAvaliacaoQuantitativaQualitativa)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record: the schema must exist before defaults are applied, and
		''' MarkNew makes a later Save insert a row rather than update one.
		''' </summary>
		Public Sub New()
		  SetSQLProps
		  InitSetDefaults
		  MarkNew
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this skips SetDefaults: with True, ForceDefaults
		''' applies defaults instead; with False, the new record gets no defaults at all.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			if useDatabaseDefaults then
				ForceDefaults
			End If
			MarkNew
		End Sub
		
		''' <summary>
		''' Each constructor that calls this does so only after SetSQLProps, so the schema is
		''' already built when defaults are set.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
        End Sub
        
        ''' <summary>
        ''' Loads the row whose primary key equals keyID; the schema is built and defaults are set
        ''' before the load runs.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a record by matching columnName against columnValue; columnName should be a
		''' database name from Columns, such as Columns.Valor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps
            InitSetDefaults
			LoadByParam(columnName,columnValue)
        End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
        
		''' <summary>
		''' Lazily builds the shared schema on first access, so static callers such as CreateQuery
		''' and the typed column properties work before any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		    Get
		        ' The getter builds the schema only while BaseSchema is still Nothing; after that,
		        ' every caller gets the same shared table.
		        If BaseSchema Is Nothing Then
			        SetSQLProps
                End If
                Return BaseSchema
            End Get
		End Property
		
		''' <summary>
		''' Entry point used by every constructor and by Schema; the work runs at most once because
		''' GetTableSchema checks IsSchemaInitialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
		
		#End Region
		
		#Region "Schema Access"
		
		Private Shared Sub GetTableSchema()
            ' The guard makes repeated calls cheap and stops the table from being registered with
            ' the provider a second time.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("D_TabelaAvaliacaoQuantitativaQualitativa", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPkTabelaAvaliacaoQuantitativaQualitativa As New TableSchema.TableColumn(schemaTable)
        ' The order of the Columns.Add calls fixes each column's index in schemaTable.Columns, and
        ' the Typed Columns properties read columns by that position. This key is added first and
        ' read as index 0, so inserting or moving a column here shifts every later index.
        colvarPkTabelaAvaliacaoQuantitativaQualitativa.ColumnName = "PK_TabelaAvaliacaoQuantitativaQualitativa"
        colvarPkTabelaAvaliacaoQuantitativaQualitativa.DataType = DbType.Int32
colvarPkTabelaAvaliacaoQuantitativaQualitativa.MaxLength = 0
' Identity key: the database assigns the value, which is why Insert takes no key argument. It is
' the only column declared non-nullable.
colvarPkTabelaAvaliacaoQuantitativaQualitativa.AutoIncrement = true
colvarPkTabelaAvaliacaoQuantitativaQualitativa.IsNullable = false
colvarPkTabelaAvaliacaoQuantitativaQualitativa.IsPrimaryKey = true
colvarPkTabelaAvaliacaoQuantitativaQualitativa.IsForeignKey = false
colvarPkTabelaAvaliacaoQuantitativaQualitativa.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarPkTabelaAvaliacaoQuantitativaQualitativa)
        
        Dim colvarValor As New TableSchema.TableColumn(schemaTable)
        colvarValor.ColumnName = "Valor"
        ' DbType.AnsiString is non-Unicode character data; MaxLength 50 is the length the schema
        ' reports for Valor.
        colvarValor.DataType = DbType.AnsiString
colvarValor.MaxLength = 50
colvarValor.AutoIncrement = false
colvarValor.IsNullable = true
colvarValor.IsPrimaryKey = false
colvarValor.IsForeignKey = false
colvarValor.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarValor)
        
        Dim colvarDescricao As New TableSchema.TableColumn(schemaTable)
        colvarDescricao.ColumnName = "Descricao"
        colvarDescricao.DataType = DbType.AnsiString
colvarDescricao.MaxLength = 255
colvarDescricao.AutoIncrement = false
colvarDescricao.IsNullable = true
colvarDescricao.IsPrimaryKey = false
colvarDescricao.IsForeignKey = false
colvarDescricao.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarDescricao)
        
        Dim colvarFK_TipoAvaliacao As New TableSchema.TableColumn(schemaTable)
        ' IsForeignKey is False here and for FK_Escola, so the schema records no relation for
        ' either column.
        colvarFK_TipoAvaliacao.ColumnName = "FK_TipoAvaliacao"
        colvarFK_TipoAvaliacao.DataType = DbType.Int32
colvarFK_TipoAvaliacao.MaxLength = 0
colvarFK_TipoAvaliacao.AutoIncrement = false
colvarFK_TipoAvaliacao.IsNullable = true
colvarFK_TipoAvaliacao.IsPrimaryKey = false
colvarFK_TipoAvaliacao.IsForeignKey = false
colvarFK_TipoAvaliacao.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarFK_TipoAvaliacao)
        
        Dim colvarFK_Escola As New TableSchema.TableColumn(schemaTable)
        colvarFK_Escola.ColumnName = "FK_Escola"
        colvarFK_Escola.DataType = DbType.Int32
colvarFK_Escola.MaxLength = 0
colvarFK_Escola.AutoIncrement = false
colvarFK_Escola.IsNullable = true
colvarFK_Escola.IsPrimaryKey = false
colvarFK_Escola.IsForeignKey = false
colvarFK_Escola.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarFK_Escola)
        
        Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
        colvarCreatedOn.ColumnName = "CreatedOn"
        ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are all nullable; the DateTime
        ' properties below report a null as 1 January 1900.
        colvarCreatedOn.DataType = DbType.DateTime
colvarCreatedOn.MaxLength = 0
colvarCreatedOn.AutoIncrement = false
colvarCreatedOn.IsNullable = true
colvarCreatedOn.IsPrimaryKey = false
colvarCreatedOn.IsForeignKey = false
colvarCreatedOn.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarCreatedOn)
        
        Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
colvarCreatedBy.MaxLength = 50
colvarCreatedBy.AutoIncrement = false
colvarCreatedBy.IsNullable = true
colvarCreatedBy.IsPrimaryKey = false
colvarCreatedBy.IsForeignKey = false
colvarCreatedBy.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarCreatedBy)
        
        Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
colvarModifiedOn.MaxLength = 0
colvarModifiedOn.AutoIncrement = false
colvarModifiedOn.IsNullable = true
colvarModifiedOn.IsPrimaryKey = false
colvarModifiedOn.IsForeignKey = false
colvarModifiedOn.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarModifiedOn)
        
        Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
colvarModifiedBy.MaxLength = 50
colvarModifiedBy.AutoIncrement = false
colvarModifiedBy.IsNullable = true
colvarModifiedBy.IsPrimaryKey = false
colvarModifiedBy.IsForeignKey = false
colvarModifiedBy.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarModifiedBy)
        
        Dim colvarNotaPositiva As New TableSchema.TableColumn(schemaTable)
        colvarNotaPositiva.ColumnName = "NotaPositiva"
        ' NotaPositiva, Activo and Oficial are nullable Booleans, so each can be null in the
        ' database even though its property returns only True or False.
        colvarNotaPositiva.DataType = DbType.Boolean
colvarNotaPositiva.MaxLength = 0
colvarNotaPositiva.AutoIncrement = false
colvarNotaPositiva.IsNullable = true
colvarNotaPositiva.IsPrimaryKey = false
colvarNotaPositiva.IsForeignKey = false
colvarNotaPositiva.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarNotaPositiva)
        
        Dim colvarOrdem As New TableSchema.TableColumn(schemaTable)
        colvarOrdem.ColumnName = "Ordem"
        colvarOrdem.DataType = DbType.Int32
colvarOrdem.MaxLength = 0
colvarOrdem.AutoIncrement = false
colvarOrdem.IsNullable = true
colvarOrdem.IsPrimaryKey = false
colvarOrdem.IsForeignKey = false
colvarOrdem.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarOrdem)
        
        Dim colvarActivo As New TableSchema.TableColumn(schemaTable)
        colvarActivo.ColumnName = "Activo"
        colvarActivo.DataType = DbType.Boolean
colvarActivo.MaxLength = 0
colvarActivo.AutoIncrement = false
colvarActivo.IsNullable = true
colvarActivo.IsPrimaryKey = false
colvarActivo.IsForeignKey = false
colvarActivo.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarActivo)
        
        Dim colvarOficial As New TableSchema.TableColumn(schemaTable)
        colvarOficial.ColumnName = "Oficial"
        colvarOficial.DataType = DbType.Boolean
colvarOficial.MaxLength = 0
colvarOficial.AutoIncrement = false
colvarOficial.IsNullable = true
colvarOficial.IsPrimaryKey = false
colvarOficial.IsForeignKey = false
colvarOficial.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarOficial)
        
        Dim colvarNotasFantasia As New TableSchema.TableColumn(schemaTable)
        colvarNotasFantasia.ColumnName = "NotasFantasia"
        colvarNotasFantasia.DataType = DbType.AnsiString
' MaxLength 8000 makes this the widest string column; the others are limited to 50 or 255.
colvarNotasFantasia.MaxLength = 8000
colvarNotasFantasia.AutoIncrement = false
colvarNotasFantasia.IsNullable = true
colvarNotasFantasia.IsPrimaryKey = false
colvarNotasFantasia.IsForeignKey = false
colvarNotasFantasia.IsReadOnly = false
    
            schemaTable.Columns.Add(colvarNotasFantasia)
        
                ' The finished fourteen-column table becomes the shared BaseSchema and is
                ' registered with the provider under the table name, so lookups by that name find
                ' this same column list.
                BaseSchema = schemaTable
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_TabelaAvaliacaoQuantitativaQualitativa",schemaTable)
            End If
        End Sub
        
        #End Region
    	
    	#Region "Query Accessor"
	    ''' <summary>
	    ''' Starts a SubSonic Query against this table; reading Schema here builds the schema if no
	    ''' instance has done so yet.
	    ''' </summary>
	    Public Shared Function CreateQuery() As Query
	        Return New Query(Schema)
	    End Function
	    #End Region
	    
	    #Region "Columns Struct"
	    ''' <summary>
	    ''' Holds the database column names that every property getter and setter uses as keys, so
	    ''' each string must match a ColumnName set in GetTableSchema.
	    ''' </summary>
	    Public Structure Columns
	    
		    ''' <summary>
		    ''' A Visual Basic structure must declare at least one instance member, and the fields
		    ''' below are all Shared, so this field satisfies that rule.
		    ''' </summary>
		    Dim x As Integer
		    
		    Public Shared Pk_TabelaAvaliacaoQuantitativaQualitativa As String = "PK_TabelaAvaliacaoQuantitativaQualitativa"
Public Shared Valor As String = "Valor"
Public Shared Descricao As String = "Descricao"
Public Shared Fk_TipoAvaliacao As String = "FK_TipoAvaliacao"
Public Shared Fk_Escola As String = "FK_Escola"
Public Shared CreatedOn As String = "CreatedOn"
Public Shared CreatedBy As String = "CreatedBy"
Public Shared ModifiedOn As String = "ModifiedOn"
Public Shared ModifiedBy As String = "ModifiedBy"
Public Shared NotaPositiva As String = "NotaPositiva"
Public Shared Ordem As String = "Ordem"
Public Shared Activo As String = "Activo"
Public Shared Oficial As String = "Oficial"
Public Shared NotasFantasia As String = "NotasFantasia"


		End Structure
		#End Region

#Region "Properties"
        
		''' <summary>
		''' Within this class the key is set only by Update, which needs it to target an existing
		''' row; Insert leaves it unset because the database generates it.
		''' </summary>
		<XmlAttribute("Pk_TabelaAvaliacaoQuantitativaQualitativa")> _
		Public Property Pk_TabelaAvaliacaoQuantitativaQualitativa as Integer
            Get
                ' The key column is non-nullable, so it is read as a plain Integer with no null
                ' handling.
                Return GetColumnValue(Of Integer)(Columns.Pk_TabelaAvaliacaoQuantitativaQualitativa)
            End Get
            Set
                SetColumnValue(Columns.Pk_TabelaAvaliacaoQuantitativaQualitativa, value)
            End Set
        End Property

        <XmlAttribute("Valor")> _
		Public Property Valor as string
            Get
                Return GetColumnValue(Of String)(Columns.Valor)
            End Get
            Set
                SetColumnValue(Columns.Valor, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
		Public Property Descricao as string
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        <XmlAttribute("Fk_TipoAvaliacao")> _
		Public Property Fk_TipoAvaliacao as Integer
            Get
                ' A null FK_TipoAvaliacao comes back as 0, so callers cannot tell 0 from null here
                ' and must check Fk_TipoAvaliacaoHasValue.
                Dim storedValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoAvaliacao)
                If Not storedValue.HasValue Then
                    Return 0
                Else
                    Return storedValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoAvaliacao, value)
            End Set
        End Property

  	''' <summary>
  	''' XmlIgnore keeps this flag out of XML, so the serialized Fk_TipoAvaliacao attribute shows 0
  	''' for a null column.
  	''' </summary>
  	<XmlIgnore()> _
	Public Property Fk_TipoAvaliacaoHasValue as Boolean
	Get
		If GetColumnValue(Of Integer?)(Columns.Fk_TipoAvaliacao)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_TipoAvaliacao)
		' False clears the column to null. True fills in 0 only when the column is null and leaves
		' an existing number alone: a stored 7 stays 7, while null becomes 0.
		If (Not value)
				SetColumnValue(Columns.Fk_TipoAvaliacao, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				SetColumnValue(Columns.Fk_TipoAvaliacao, 0)
		End If
	End Set
	End Property

        <XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola as Integer
            Get
                ' Same null-to-0 rule as Fk_TipoAvaliacao; Fk_EscolaHasValue tells the two cases
                ' apart.
                Dim storedValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If Not storedValue.HasValue Then
                    Return 0
                Else
                    Return storedValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

  	<XmlIgnore()> _
	Public Property Fk_EscolaHasValue as Boolean
	Get
		If GetColumnValue(Of Integer?)(Columns.Fk_Escola)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
		' Same rules as Fk_TipoAvaliacaoHasValue: False stores null, and True writes 0 only over a
		' null.
		If (Not value)
				SetColumnValue(Columns.Fk_Escola, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				SetColumnValue(Columns.Fk_Escola, 0)
		End If
	End Set
	End Property

        <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn as DateTime
            Get
                Dim result As DateTime
                Dim storedValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not storedValue.HasValue Then
                    ' A null CreatedOn is reported as 1 January 1900, the same placeholder the
                    ' HasValue setter writes, so that date cannot be told from null without
                    ' CreatedOnHasValue.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = storedValue.Value
                End If
                Return result
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

  	<XmlIgnore()> _
	Public Property CreatedOnHasValue as Boolean
	Get
		If GetColumnValue(Of DateTime?)(Columns.CreatedOn)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
		If (Not value)
				SetColumnValue(Columns.CreatedOn, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				' Writes the 1900-01-01 placeholder only when the column was null, so an existing
				' timestamp survives CreatedOnHasValue = True.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
		End If
	End Set
	End Property

        <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy as string
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn as DateTime
            Get
                Dim result As DateTime
                Dim storedValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not storedValue.HasValue Then
                    ' Same 1900-01-01 placeholder rule as CreatedOn.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = storedValue.Value
                End If
                Return result
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

  	<XmlIgnore()> _
	Public Property ModifiedOnHasValue as Boolean
	Get
		If GetColumnValue(Of DateTime?)(Columns.ModifiedOn)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
		If (Not value)
				SetColumnValue(Columns.ModifiedOn, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
		End If
	End Set
	End Property

        <XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy as string
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("NotaPositiva")> _
		Public Property NotaPositiva as Boolean
            Get
                ' A null NotaPositiva reads as False, so False covers both a stored False and no
                ' value; NotaPositivaHasValue separates the two.
                Dim storedValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
                If Not storedValue.HasValue Then
                    Return False
                Else
                    Return storedValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.NotaPositiva, value)
            End Set
        End Property

  	<XmlIgnore()> _
	Public Property NotaPositivaHasValue as Boolean
	Get
		If GetColumnValue(Of Boolean?)(Columns.NotaPositiva)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
		If (Not value)
				SetColumnValue(Columns.NotaPositiva, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				SetColumnValue(Columns.NotaPositiva, False)
		End If
	End Set
	End Property

        <XmlAttribute("Ordem")> _
		Public Property Ordem as Integer
            Get
                ' A null Ordem reads as 0: after OrdemHasValue = False, this getter returns 0
                ' while OrdemHasValue returns False.
                Dim storedValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
                If Not storedValue.HasValue Then
                    Return 0
                Else
                    Return storedValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Ordem, value)
            End Set
        End Property

  	<XmlIgnore()> _
	Public Property OrdemHasValue as Boolean
	Get
		If GetColumnValue(Of Integer?)(Columns.Ordem)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of Integer?)(Columns.Ordem)
		' Setting OrdemHasValue = True on a null Ordem stores 0; on a stored Ordem of 3 it changes
		' nothing.
		If (Not value)
				SetColumnValue(Columns.Ordem, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				SetColumnValue(Columns.Ordem, 0)
		End If
	End Set
	End Property

        <XmlAttribute("Activo")> _
		Public Property Activo as Boolean
            Get
                ' As with NotaPositiva, a null Activo reads as False; ActivoHasValue separates the
                ' two cases.
                Dim storedValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Activo)
                If Not storedValue.HasValue Then
                    Return False
                Else
                    Return storedValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Activo, value)
            End Set
        End Property

  	<XmlIgnore()> _
	Public Property ActivoHasValue as Boolean
	Get
		If GetColumnValue(Of Boolean?)(Columns.Activo)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of Boolean?)(Columns.Activo)
		If (Not value)
				SetColumnValue(Columns.Activo, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				SetColumnValue(Columns.Activo, False)
		End If
	End Set
	End Property

        <XmlAttribute("Oficial")> _
		Public Property Oficial as Boolean
            Get
                ' A null Oficial also reads as False; check OficialHasValue to tell it apart.
                Dim storedValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Oficial)
                If Not storedValue.HasValue Then
                    Return False
                Else
                    Return storedValue.Value
                End If
            End Get
            Set
                SetColumnValue(Columns.Oficial, value)
            End Set
        End Property

  	<XmlIgnore()> _
	Public Property OficialHasValue as Boolean
	Get
		If GetColumnValue(Of Boolean?)(Columns.Oficial)  IsNot Nothing Then
			Return True
		Else
			Return False
		End If
	End Get
	Set
		Dim hasValue = GetColumnValue(Of Boolean?)(Columns.Oficial)
		If (Not value)
				SetColumnValue(Columns.Oficial, Nothing)
		ElseIf (value And Not hasValue.HasValue) 
				SetColumnValue(Columns.Oficial, False)
		End If
	End Set
	End Property

        <XmlAttribute("NotasFantasia")> _
		Public Property NotasFantasia as string
            Get
                ' String properties have no HasValue pair and no placeholder conversion.
                Return GetColumnValue(Of String)(Columns.NotasFantasia)
            End Get
            Set
                SetColumnValue(Columns.NotasFantasia, value)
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
		Public Shared Sub Insert( _
			ByVal varValor As string, _
			ByVal varDescricao As string, _
			ByVal varFk_TipoAvaliacao As Integer, _
			ByVal varFk_Escola As Integer, _
			ByVal varCreatedOn As DateTime, _
			ByVal varCreatedBy As string, _
			ByVal varModifiedOn As DateTime, _
			ByVal varModifiedBy As string, _
			ByVal varNotaPositiva As Boolean, _
			ByVal varOrdem As Integer, _
			ByVal varActivo As Boolean, _
			ByVal varOficial As Boolean, _
			ByVal varNotasFantasia As string)
		
			' The parameterless constructor marks the item new, so Save inserts a row; the key is
			' not assigned because the database generates it.
			Dim item As New TabelaAvaliacaoQuantitativaQualitativa()
			
				item.Valor = varValor
				
                    
				item.Descricao = varDescricao
				
                    
				' Because these arguments are non-nullable, Insert never stores null in
				' FK_TipoAvaliacao, FK_Escola, Ordem, the Boolean columns or the DateTime columns;
				' passing 0 or False writes those values, not null.
				item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
				
                    
				item.Fk_Escola = varFk_Escola
				
                    
				item.CreatedOn = varCreatedOn
				
                    
				item.CreatedBy = varCreatedBy
				
                    
				item.ModifiedOn = varModifiedOn
				
                    
				item.ModifiedBy = varModifiedBy
				
                    
				item.NotaPositiva = varNotaPositiva
				
                    
				item.Ordem = varOrdem
				
                    
				item.Activo = varActivo
				
                    
				item.Oficial = varOficial
				
                    
				item.NotasFantasia = varNotasFantasia
				
			
			
			' The name passed to Save comes from the web request's user when an HTTP context
			' exists, and otherwise from the current thread's principal, so both web and non-web
			' callers can use this method.
			If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)

			Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

			End If
		End Sub

	
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update( _
			ByVal varPk_TabelaAvaliacaoQuantitativaQualitativa As Integer, _
			ByVal varValor As string, _
			ByVal varDescricao As string, _
			ByVal varFk_TipoAvaliacao As Integer, _
			ByVal varFk_Escola As Integer, _
			ByVal varCreatedOn As DateTime, _
			ByVal varCreatedBy As string, _
			ByVal varModifiedOn As DateTime, _
			ByVal varModifiedBy As string, _
			ByVal varNotaPositiva As Boolean, _
			ByVal varOrdem As Integer, _
			ByVal varActivo As Boolean, _
			ByVal varOficial As Boolean, _
			ByVal varNotasFantasia As string)		
			' The record is built only from the arguments and is not loaded from the database, so
			' every column, including CreatedOn and CreatedBy, takes its value from the caller.
			Dim item As New TabelaAvaliacaoQuantitativaQualitativa()
			
				item.Pk_TabelaAvaliacaoQuantitativaQualitativa = varPk_TabelaAvaliacaoQuantitativaQualitativa
				
				item.Valor = varValor
				
				item.Descricao = varDescricao
				
				item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
				
				item.Fk_Escola = varFk_Escola
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.NotaPositiva = varNotaPositiva
				
				item.Ordem = varOrdem
				
				item.Activo = varActivo
				
				item.Oficial = varOficial
				
				item.NotasFantasia = varNotasFantasia
				
			' Clearing IsNew after the properties are set makes Save update the row keyed by
			' Pk_TabelaAvaliacaoQuantitativaQualitativa; without it, the constructor's MarkNew
			' would lead to an insert.
			item.IsNew = false
			
			If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)

			Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

			End If
		End Sub
	
	#End Region
	

#Region "Typed Columns"

        
        ''' <summary>
        ''' Returns index 0 because the key is the first column added in GetTableSchema; every typed
        ''' column property here depends on that add order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TabelaAvaliacaoQuantitativaQualitativaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        
        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_TipoAvaliacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is FK_TipoAvaliacao, the fourth Columns.Add call after the key, Valor
                ' and Descricao.
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property OficialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property NotasFantasiaColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is NotasFantasia, the fourteenth and last column added; a column
                ' appended in GetTableSchema would take index 14.
                Return Schema.Columns(13)
            End Get
        End Property
        
#End Region
End Class
End Namespace
