' Maps rows of dbo.GrupoEscalao to objects. A shared schema is built once and registered with the
' named provider. Instance properties read and write column values through the base record. The
' shared Insert and Update helpers build a record from their arguments and save it under the
' current user's name. Every constructor calls SetSQLProps first, so the schema exists before
' defaults are applied or a row is loaded, and the typed column accessors fetch columns by
' position, so they depend on the order in which GetTableSchema adds them.
Imports System
Imports System.Xml.Serialization
Imports SubSonic


Namespace LorroTix.DALPESSOAL

''' <summary>
''' Active record for dbo.GrupoEscalao, read and saved through the "SubSonicProviderGalmelioPessoal"
''' provider.
''' </summary>
<Serializable()> _
Public Class GrupoEscalao
	Inherits ActiveRecord(Of GrupoEscalao)
	#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Creates an unsaved record: defaults come from SetDefaults, and MarkNew flags it so that a
	''' later Save takes the insert path.
	''' </summary>
	Public Sub New()
	  SetSQLProps() 
      InitSetDefaults()
	  MarkNew()  
    End Sub
	
	''' <summary>
	''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs, so the record
	''' starts with no defaults applied; either way it is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean) 
	  SetSQLProps() 
      If useDatabaseDefaults = True Then
          ForceDefaults()
		End If
		MarkNew()  
    End Sub
	
	Private Sub InitSetDefaults() 
			SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads an existing row by primary key; unlike the parameterless constructors, this one does
	''' not call MarkNew.
	''' </summary>
	Public Sub New(ByVal keyID As Object) 
	  SetSQLProps() 
      InitSetDefaults()
	  LoadByKey(keyID)
    End Sub
	
	''' <summary>
	''' Loads the row where columnName equals columnValue; columnName should be one of the names
	''' held in the Columns structure.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object) 
	  SetSQLProps() 
      InitSetDefaults()
	  LoadByParam(columnName,columnValue)
    End Sub

	''' <summary>
	''' All constructors and the Schema property share this one entry point into the schema setup.
	''' </summary>
	Protected Shared Sub SetSQLProps() 
		GetTableSchema()
	End Sub
	
	#End Region
	
	#Region "Schema Accessor"
	
	''' <summary>
	''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
	''' column properties work even before any instance has been created.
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
    ' This guard keeps the schema from being rebuilt and registered with the provider again on
    ' every construction.
    If Not IsSchemaInitialized Then
      'Schema declaration
      Dim schema As TableSchema.Table = New TableSchema.Table("GrupoEscalao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
      schema.Columns = New TableSchema.TableColumnCollection()
      schema.SchemaName = "dbo"
      'columns
            
            Dim colvarPkGrupoEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The casing here ("PK_") differs from the property name Pk_GrupoEscalao;
            ' Columns.Pk_GrupoEscalao carries this exact spelling.
            colvarPkGrupoEscalao.ColumnName = "PK_GrupoEscalao"
            colvarPkGrupoEscalao.DataType = DbType.Int32
            colvarPkGrupoEscalao.MaxLength = 0
            ' The database assigns this auto-increment key, which is why Insert never sets
            ' Pk_GrupoEscalao.
            colvarPkGrupoEscalao.AutoIncrement = True
            colvarPkGrupoEscalao.IsNullable = False
            colvarPkGrupoEscalao.IsPrimaryKey = True
            colvarPkGrupoEscalao.IsForeignKey = False
            colvarPkGrupoEscalao.IsReadOnly = False
            
                ' Add order fixes each column's index: PK is 0, Pessoal 1, Grupo 2, Vencimento 3,
                ' IDGrupo 4, IDCategoria 5 and Observacoes 6, matching the typed column properties
                ' below. Reordering these calls would make those properties return the wrong
                ' column.
                schema.Columns.Add(colvarPkGrupoEscalao)
            
            Dim colvarPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPessoal.ColumnName = "Pessoal"
            ' Fixed-length ANSI text of 2 characters.
            colvarPessoal.DataType = DbType.AnsiStringFixedLength
            colvarPessoal.MaxLength = 2
            colvarPessoal.AutoIncrement = False
            colvarPessoal.IsNullable = True
            colvarPessoal.IsPrimaryKey = False
            colvarPessoal.IsForeignKey = False
            colvarPessoal.IsReadOnly = False
            
                schema.Columns.Add(colvarPessoal)
            
            Dim colvarGrupo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarGrupo.ColumnName = "Grupo"
            colvarGrupo.DataType = DbType.AnsiString
            colvarGrupo.MaxLength = 255
            colvarGrupo.AutoIncrement = False
            colvarGrupo.IsNullable = True
            colvarGrupo.IsPrimaryKey = False
            colvarGrupo.IsForeignKey = False
            colvarGrupo.IsReadOnly = False
            
                schema.Columns.Add(colvarGrupo)
            
            Dim colvarVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVencimento.ColumnName = "Vencimento"
            colvarVencimento.DataType = DbType.Double
            colvarVencimento.MaxLength = 0
            colvarVencimento.AutoIncrement = False
            colvarVencimento.IsNullable = True
            colvarVencimento.IsPrimaryKey = False
            colvarVencimento.IsForeignKey = False
            colvarVencimento.IsReadOnly = False
            
                schema.Columns.Add(colvarVencimento)
            
            Dim colvarIDGrupo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDGrupo.ColumnName = "IDGrupo"
            colvarIDGrupo.DataType = DbType.Int32
            colvarIDGrupo.MaxLength = 0
            colvarIDGrupo.AutoIncrement = False
            colvarIDGrupo.IsNullable = True
            colvarIDGrupo.IsPrimaryKey = False
            colvarIDGrupo.IsForeignKey = False
            colvarIDGrupo.IsReadOnly = False
            
                schema.Columns.Add(colvarIDGrupo)
            
            Dim colvarIDCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDCategoria.ColumnName = "IDCategoria"
            colvarIDCategoria.DataType = DbType.Int32
            colvarIDCategoria.MaxLength = 0
            colvarIDCategoria.AutoIncrement = False
            colvarIDCategoria.IsNullable = True
            colvarIDCategoria.IsPrimaryKey = False
            colvarIDCategoria.IsForeignKey = False
            colvarIDCategoria.IsReadOnly = False
            
                schema.Columns.Add(colvarIDCategoria)
            
            Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.AnsiString
            colvarObservacoes.MaxLength = 255
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False
            
                schema.Columns.Add(colvarObservacoes)
            
            ' BaseSchema is assigned before registration, so from here on the Schema property sees
            ' it as set.
            BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("GrupoEscalao",schema)
    End If
	End Sub
	#End Region
	
	#Region "Query Accessor"
	''' <summary>
	''' Builds a query bound to this table's schema, building the schema first if needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	#End Region
	
	#Region "Props"
	  
	<XmlAttribute("Pk_GrupoEscalao")> _
	Public Property Pk_GrupoEscalao() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_GrupoEscalao)
		End Get
		Set(ByVal value As Integer)
            ' Setting the key by hand is how Update targets an existing row.
            SetColumnValue(Columns.Pk_GrupoEscalao, value)
		End Set
	End Property
	  
	<XmlAttribute("Pessoal")> _
	Public Property Pessoal() As String
		Get
			Return GetColumnValue(Of String)(Columns.Pessoal)
		End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.Pessoal, value)
		End Set
	End Property
	  
	<XmlAttribute("Grupo")> _
	Public Property Grupo() As String
		Get
			Return GetColumnValue(Of String)(Columns.Grupo)
		End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.Grupo, value)
		End Set
	End Property
	  
	<XmlAttribute("Vencimento")> _
	Public Property Vencimento() As Double
		Get
			' A null column reads as 0, so 0 alone cannot tell a stored zero from a missing value;
			' use VencimentoHasValue for that.
			Dim temp As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Vencimento)
			If temp.HasValue Then
				Return temp.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Vencimento, value)
		End Set
	End Property
	
	''' <summary>
	''' Reports whether Vencimento is non-null and is excluded from XML, so only the value itself is
	''' serialized.
	''' </summary>
	<XmlIgnore()> _
	Public Property VencimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Vencimento).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True writes 0 only when the column is currently
            ' null, so a stored 12.5 stays 12.5 while null becomes 0.
            Dim tmp As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Vencimento)
            If (Not value) Then
                SetColumnValue(Columns.Vencimento, Nothing)
            Else
                If (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.Vencimento, 0)
                End If
            End If
        End Set
    End Property
	  
	<XmlAttribute("IDGrupo")> _
	Public Property IDGrupo() As Integer
		Get
			' Follows the same null-to-0 rule as Vencimento; check IDGrupoHasValue to tell null
			' apart from 0.
			Dim temp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDGrupo)
			If temp.HasValue Then
				Return temp.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.IDGrupo, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property IDGrupoHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDGrupo).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null; True turns null into 0 and leaves any existing
            ' number unchanged.
            Dim tmp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDGrupo)
            If (Not value) Then
                SetColumnValue(Columns.IDGrupo, Nothing)
            Else
                If (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.IDGrupo, 0)
                End If
            End If
        End Set
    End Property
	  
	<XmlAttribute("IDCategoria")> _
	Public Property IDCategoria() As Integer
		Get
			' Null reads as 0; IDCategoriaHasValue distinguishes the two.
			Dim temp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCategoria)
			If temp.HasValue Then
				Return temp.Value
			Else
				Return 0
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.IDCategoria, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property IDCategoriaHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCategoria).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as above: False stores null, and True stores 0 only if nothing was stored.
            Dim tmp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCategoria)
            If (Not value) Then
                SetColumnValue(Columns.IDCategoria, Nothing)
            Else
                If (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.IDCategoria, 0)
                End If
            End If
        End Set
    End Property
	  
	<XmlAttribute("Observacoes")> _
	Public Property Observacoes() As String
		Get
			Return GetColumnValue(Of String)(Columns.Observacoes)
		End Get
		Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes, value)
		End Set
	End Property
	
	#End Region
	
    #Region "Shared Methods"
    ''' <summary>
    ''' Insert
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varPessoal As String, ByVal varGrupo As String, ByVal varVencimento As Double, ByVal varIDGrupo As Integer, ByVal varIDCategoria As Integer, ByVal varObservacoes As String)
        ' The new record is marked new, so Save inserts it; the key is left for the database to
        ' generate.
        Dim item As New GrupoEscalao()

        item.Pessoal = varPessoal

        item.Grupo = varGrupo

        ' The numeric parameters are not nullable, so this helper always stores a number in
        ' Vencimento, IDGrupo and IDCategoria and never null.
        item.Vencimento = varVencimento

        item.IDGrupo = varIDGrupo

        item.IDCategoria = varIDCategoria

        item.Observacoes = varObservacoes

        ' Inside a web request the saving user comes from the HTTP context; otherwise it comes
        ' from the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Update
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_GrupoEscalao As Integer, ByVal varPessoal As String, ByVal varGrupo As String, ByVal varVencimento As Double, ByVal varIDGrupo As Integer, ByVal varIDCategoria As Integer, ByVal varObservacoes As String)
        ' Builds a detached record rather than loading the row first, so every column, including
        ' ones the caller did not mean to change, is overwritten with the given arguments.
        Dim item As New GrupoEscalao()

        item.Pk_GrupoEscalao = varPk_GrupoEscalao
        item.Pessoal = varPessoal

        item.Grupo = varGrupo

        item.Vencimento = varVencimento

        item.IDGrupo = varIDGrupo

        item.IDCategoria = varIDCategoria

        item.Observacoes = varObservacoes

        ' Clearing IsNew makes Save update the row identified by varPk_GrupoEscalao instead of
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
	
	Public Shared ReadOnly Property Pk_GrupoEscalaoColumn() As TableSchema.TableColumn
		Get
			' Index 0 relies on the key being the first column added in GetTableSchema.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property PessoalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property GrupoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property VencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property IDGrupoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property IDCategoriaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	#End Region
	
	#Region "Columns Struct"
	Public Structure Columns
		
        ''' <summary>
        ''' A VB structure must declare at least one instance member, and this field meets that
        ''' rule; the shared strings hold the column names the property accessors use.
        ''' </summary>
        Dim x As Integer
		''' <summary>
		''' These values must match the ColumnName strings set in GetTableSchema, because the
		''' property accessors pass them as column names.
		''' </summary>
		Public Shared Pk_GrupoEscalao As String = "PK_GrupoEscalao"
        Public Shared Pessoal As String = "Pessoal"
        Public Shared Grupo As String = "Grupo"
        Public Shared Vencimento As String = "Vencimento"
        Public Shared IDGrupo As String = "IDGrupo"
        Public Shared IDCategoria As String = "IDCategoria"
        Public Shared Observacoes As String = "Observacoes"

	End Structure
	#End Region
End Class
End Namespace
