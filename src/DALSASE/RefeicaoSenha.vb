' Maps one row of the R_RefeicaoSenhas table to a SubSonic ActiveRecord object. Each column is
' exposed as a typed property, and static helpers insert or update a row from loose arguments. The
' table schema is built lazily by GetTableSchema and kept in BaseSchema. Every constructor, the
' Schema property and CreateQuery go through SetSQLProps first, so the schema exists before any
' defaulting, loading or querying. Properties use the column-name strings in Columns and the typed
' column accessors use schema positions, so names and Add order must stay in step with both.
' Nullable numeric and date columns read as plain values, and a companion HasValue property tells
' a database null from a stored zero or placeholder date.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

''' <summary>
''' Each instance holds one row's column values in the base ActiveRecord. The column properties
''' carry XmlAttribute so they serialize as attributes, and the HasValue companions carry XmlIgnore
''' so they are left out.
''' </summary>
<Serializable()> _
Public Class RefeicaoSenha
    Inherits ActiveRecord(Of RefeicaoSenha)
	''' <summary>
	''' Column-name strings used as keys for GetColumnValue and SetColumnValue. Each must equal the
	''' ColumnName given to the matching column in GetTableSchema, or a lookup by that name will not
	''' find the column.
	''' </summary>
	Structure Columns
	
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and every name
        ''' declared after this one is Shared, so this field is what meets that rule.
        ''' </summary>
        Dim x As Integer
		''' <summary>
		''' Key column name, used by the Pk_RefeicaoSenha property; it matches the first column
		''' added to the schema.
		''' </summary>
		Public Shared Pk_RefeicaoSenha as string = "PK_RefeicaoSenha"
		Public Shared Fk_RefeicaoDia as string = "FK_RefeicaoDia"
		Public Shared TipoRegisto as string = "TipoRegisto"
		Public Shared DescricaoRegisto as string = "DescricaoRegisto"
		Public Shared Fk_NivelEnsino as string = "FK_NivelEnsino"
		Public Shared Fk_Escalao as string = "FK_Escalao"
		Public Shared NomeEscalao as string = "NomeEscalao"
		Public Shared RefeicoesMarcadas as string = "RefeicoesMarcadas"
		Public Shared RefeicoesServidas as string = "RefeicoesServidas"
		Public Shared PrecoSenha as string = "PrecoSenha"
		Public Shared ReceitaMarcadas as string = "ReceitaMarcadas"
		Public Shared ReceitaServidas as string = "ReceitaServidas"
		''' <summary>
		''' The four audit names below are ordinary columns in this schema. Insert and Update take
		''' them as explicit arguments like any other column.
		''' </summary>
		Public Shared CreatedOn as string = "CreatedOn"
		Public Shared CreatedBy as string = "CreatedBy"
		Public Shared ModifiedOn as string = "ModifiedOn"
		Public Shared ModifiedBy as string = "ModifiedBy"
				
	End Structure
#Region "Contructors"

    ''' <summary>
    ''' Creates a blank record in three steps. The schema is ensured first, SetDefaults then fills
    ''' column defaults, and MarkNew last flags the object as not yet stored.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it calls
    ''' ForceDefaults instead; with False the columns are left as the base class initialized them.
    ''' The record is marked new either way.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base SetDefaults so that every constructor starting from defaults shares one call
    ''' point.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied before LoadByKey, which reads the row matching keyID into this
    ''' instance. MarkNew is not called on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose column columnName equals columnValue. Pass one of the Columns strings so
    ''' the name matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region
    ''' <summary>
    ''' Runs at the top of every constructor and lazily from Schema. It only delegates to
    ''' GetTableSchema, whose IsSchemaInitialized guard keeps repeat calls from rebuilding anything.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on first use, so CreateQuery and the typed column properties work even
    ''' before any instance has been created.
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
    ''' When IsSchemaInitialized reports false, builds the column metadata, stores it in BaseSchema
    ''' and registers it with the named provider under the table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("R_RefeicaoSenhas", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The provider named in the line above must match the one used for AddSchema below, so
            ' the table is described and registered against the same data service. Columns are
            ' then appended in a fixed order that the typed column accessors rely on.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Records the owning database schema name for the table.
            schema.SchemaName = "dbo"
            '-------------------------------------------------------------------------------------------------------------------------------------
            'columns

            Dim colvarPk_RefeicaoSenha As New TableSchema.TableColumn(schema)
            ' Position 0 is the only primary key. It is an identity column (AutoIncrement True)
            ' and not nullable, so its value is generated by the database.
            colvarPk_RefeicaoSenha.ColumnName = "PK_RefeicaoSenha"
            colvarPk_RefeicaoSenha.DataType = DbType.Int32
            colvarPk_RefeicaoSenha.MaxLength = 0
            colvarPk_RefeicaoSenha.AutoIncrement = True
            colvarPk_RefeicaoSenha.IsNullable = False
            colvarPk_RefeicaoSenha.IsPrimaryKey = True
            colvarPk_RefeicaoSenha.IsForeignKey = False
            colvarPk_RefeicaoSenha.IsReadOnly = False
            
            schema.Columns.Add(colvarPk_RefeicaoSenha)
            
            Dim colvarFk_RefeicaoDia As New TableSchema.TableColumn(schema)
            ' Position 1. Although the name looks like a foreign key, IsForeignKey is False, so
            ' this schema records no relation for it. FK_NivelEnsino and FK_Escalao are flagged
            ' the same way.
            colvarFk_RefeicaoDia.ColumnName = "FK_RefeicaoDia"
            colvarFk_RefeicaoDia.DataType = DbType.Int32
            colvarFk_RefeicaoDia.MaxLength = 0
            colvarFk_RefeicaoDia.AutoIncrement = False
            colvarFk_RefeicaoDia.IsNullable = True
            colvarFk_RefeicaoDia.IsPrimaryKey = False
            colvarFk_RefeicaoDia.IsForeignKey = False
            colvarFk_RefeicaoDia.IsReadOnly = False
            
            schema.Columns.Add(colvarFk_RefeicaoDia)
            
            Dim colvarTipoRegisto As New TableSchema.TableColumn(schema)
            colvarTipoRegisto.ColumnName = "TipoRegisto"
            ' Position 2 is AnsiString, non-Unicode text, with the 50-character limit the schema
            ' records for it.
            colvarTipoRegisto.DataType = DbType.AnsiString
            colvarTipoRegisto.MaxLength = 50
            colvarTipoRegisto.AutoIncrement = False
            colvarTipoRegisto.IsNullable = True
            colvarTipoRegisto.IsPrimaryKey = False
            colvarTipoRegisto.IsForeignKey = False
            colvarTipoRegisto.IsReadOnly = False
            
            schema.Columns.Add(colvarTipoRegisto)
            
            Dim colvarDescricaoRegisto As New TableSchema.TableColumn(schema)
            colvarDescricaoRegisto.ColumnName = "DescricaoRegisto"
            colvarDescricaoRegisto.DataType = DbType.AnsiString
            ' Position 3, the widest text column at 255 characters.
            colvarDescricaoRegisto.MaxLength = 255
            colvarDescricaoRegisto.AutoIncrement = False
            colvarDescricaoRegisto.IsNullable = True
            colvarDescricaoRegisto.IsPrimaryKey = False
            colvarDescricaoRegisto.IsForeignKey = False
            colvarDescricaoRegisto.IsReadOnly = False
            
            schema.Columns.Add(colvarDescricaoRegisto)
            
            Dim colvarFk_NivelEnsino As New TableSchema.TableColumn(schema)
            ' Position 4, a nullable integer read through Fk_NivelEnsino and
            ' Fk_NivelEnsinoHasValue.
            colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
            colvarFk_NivelEnsino.DataType = DbType.Int32
            colvarFk_NivelEnsino.MaxLength = 0
            colvarFk_NivelEnsino.AutoIncrement = False
            colvarFk_NivelEnsino.IsNullable = True
            colvarFk_NivelEnsino.IsPrimaryKey = False
            colvarFk_NivelEnsino.IsForeignKey = False
            colvarFk_NivelEnsino.IsReadOnly = False
            
            schema.Columns.Add(colvarFk_NivelEnsino)
            
            Dim colvarFk_Escalao As New TableSchema.TableColumn(schema)
            ' Position 5, another nullable integer with a HasValue companion.
            colvarFk_Escalao.ColumnName = "FK_Escalao"
            colvarFk_Escalao.DataType = DbType.Int32
            colvarFk_Escalao.MaxLength = 0
            colvarFk_Escalao.AutoIncrement = False
            colvarFk_Escalao.IsNullable = True
            colvarFk_Escalao.IsPrimaryKey = False
            colvarFk_Escalao.IsForeignKey = False
            colvarFk_Escalao.IsReadOnly = False
            
            schema.Columns.Add(colvarFk_Escalao)
            
            Dim colvarNomeEscalao As New TableSchema.TableColumn(schema)
            ' Position 6, a 50-character text column with no HasValue companion.
            colvarNomeEscalao.ColumnName = "NomeEscalao"
            colvarNomeEscalao.DataType = DbType.AnsiString
            colvarNomeEscalao.MaxLength = 50
            colvarNomeEscalao.AutoIncrement = False
            colvarNomeEscalao.IsNullable = True
            colvarNomeEscalao.IsPrimaryKey = False
            colvarNomeEscalao.IsForeignKey = False
            colvarNomeEscalao.IsReadOnly = False
            
            schema.Columns.Add(colvarNomeEscalao)
            
            Dim colvarRefeicoesMarcadas As New TableSchema.TableColumn(schema)
            ' Positions 7 and 8 are nullable integer counts. MaxLength 0 is used for every
            ' non-text column in this schema.
            colvarRefeicoesMarcadas.ColumnName = "RefeicoesMarcadas"
            colvarRefeicoesMarcadas.DataType = DbType.Int32
            colvarRefeicoesMarcadas.MaxLength = 0
            colvarRefeicoesMarcadas.AutoIncrement = False
            colvarRefeicoesMarcadas.IsNullable = True
            colvarRefeicoesMarcadas.IsPrimaryKey = False
            colvarRefeicoesMarcadas.IsForeignKey = False
            colvarRefeicoesMarcadas.IsReadOnly = False
            
            schema.Columns.Add(colvarRefeicoesMarcadas)
            
            Dim colvarRefeicoesServidas As New TableSchema.TableColumn(schema)
            colvarRefeicoesServidas.ColumnName = "RefeicoesServidas"
            colvarRefeicoesServidas.DataType = DbType.Int32
            colvarRefeicoesServidas.MaxLength = 0
            colvarRefeicoesServidas.AutoIncrement = False
            colvarRefeicoesServidas.IsNullable = True
            colvarRefeicoesServidas.IsPrimaryKey = False
            colvarRefeicoesServidas.IsForeignKey = False
            colvarRefeicoesServidas.IsReadOnly = False
            
            schema.Columns.Add(colvarRefeicoesServidas)
            
            Dim colvarPrecoSenha As New TableSchema.TableColumn(schema)
            ' Positions 9 to 11 are nullable Double columns. Their properties return 0 when the
            ' column is null.
            colvarPrecoSenha.ColumnName = "PrecoSenha"
            colvarPrecoSenha.DataType = DbType.Double
            colvarPrecoSenha.MaxLength = 0
            colvarPrecoSenha.AutoIncrement = False
            colvarPrecoSenha.IsNullable = True
            colvarPrecoSenha.IsPrimaryKey = False
            colvarPrecoSenha.IsForeignKey = False
            colvarPrecoSenha.IsReadOnly = False
            
            schema.Columns.Add(colvarPrecoSenha)
            
            Dim colvarReceitaMarcadas As New TableSchema.TableColumn(schema)
            colvarReceitaMarcadas.ColumnName = "ReceitaMarcadas"
            colvarReceitaMarcadas.DataType = DbType.Double
            colvarReceitaMarcadas.MaxLength = 0
            colvarReceitaMarcadas.AutoIncrement = False
            colvarReceitaMarcadas.IsNullable = True
            colvarReceitaMarcadas.IsPrimaryKey = False
            colvarReceitaMarcadas.IsForeignKey = False
            colvarReceitaMarcadas.IsReadOnly = False
            
            schema.Columns.Add(colvarReceitaMarcadas)
            
            Dim colvarReceitaServidas As New TableSchema.TableColumn(schema)
            colvarReceitaServidas.ColumnName = "ReceitaServidas"
            colvarReceitaServidas.DataType = DbType.Double
            colvarReceitaServidas.MaxLength = 0
            colvarReceitaServidas.AutoIncrement = False
            colvarReceitaServidas.IsNullable = True
            colvarReceitaServidas.IsPrimaryKey = False
            colvarReceitaServidas.IsForeignKey = False
            colvarReceitaServidas.IsReadOnly = False
            
            schema.Columns.Add(colvarReceitaServidas)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            ' Positions 12 to 15 are the audit columns: two nullable DateTime columns and two
            ' 50-character text columns.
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
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedBy)
            
            ' BaseSchema is assigned before registration, so from here on the Schema property sees
            ' a non-null value and no longer calls SetSQLProps.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RefeicaoSenhas",schema)
        End If
    End Sub
	
	''' <summary>
	''' Each call returns a new Query over this table. Going through Schema ensures the schema is
	''' built first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
#End Region	
	
 #Region "Props"
	  
	''' <summary>
	''' Read as a non-nullable Integer because the key column is never null. Update sets it before
	''' saving to choose which row is written.
	''' </summary>
	<XmlAttribute("Pk_RefeicaoSenha")> _
    Public Property Pk_RefeicaoSenha() As Integer
	    
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_RefeicaoSenha)
		End Get		
		Set(value As Integer)
			SetColumnValue(Columns.Pk_RefeicaoSenha,Value)
		End Set		
		
	End Property
	
	''' <summary>
	''' Returns 0 when the column is null, so here 0 cannot be told apart from a missing value; use
	''' Fk_RefeicaoDiaHasValue for that. The getter reads the column twice, once to test it and once
	''' to convert it.
	''' </summary>
	<XmlAttribute("Fk_RefeicaoDia")> _
    Public Property Fk_RefeicaoDia() As Integer
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RefeicaoDia).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RefeicaoDia)
            End If
		End Get		
		Set(value As Integer)
			' Any Integer written here, 0 included, stores a real value. Only the HasValue setter
			' can put null back.
			SetColumnValue(Columns.Fk_RefeicaoDia,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' Reports whether the stored value is non-null. It is excluded from XML, so only the value
	 ''' attribute is serialized.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property Fk_RefeicaoDiaHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RefeicaoDia).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            ' The current value is read first so that turning HasValue on never overwrites data.
            ' For example, a null column set to True becomes 0, a stored 7 set to True stays 7,
            ' and False always clears the column to null.
            Dim initialValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RefeicaoDia)
			If Not value Then
				SetColumnValue(Columns.[Fk_RefeicaoDia], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.Fk_RefeicaoDia, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Text columns are returned as stored, with no fallback value and no HasValue companion.
	''' </summary>
	<XmlAttribute("TipoRegisto")> _
    Public Property TipoRegisto() As String
	    
		Get
			Return GetColumnValue(Of String)(Columns.TipoRegisto)
		End Get		
		Set(value As String)
			SetColumnValue(Columns.TipoRegisto,Value)
		End Set		
		
	End Property
	
	''' <summary>
	''' Same plain text pattern as TipoRegisto; the schema limits this one to 255 characters.
	''' </summary>
	<XmlAttribute("DescricaoRegisto")> _
    Public Property DescricaoRegisto() As String
	    
		Get
			Return GetColumnValue(Of String)(Columns.DescricaoRegisto)
		End Get		
		Set(value As String)
			SetColumnValue(Columns.DescricaoRegisto,Value)
		End Set		
		
	End Property
	
	''' <summary>
	''' Same null-to-0 getter as Fk_RefeicaoDia, reading the column twice.
	''' </summary>
	<XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino() As Integer
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_NivelEnsino).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_NivelEnsino)
            End If
		End Get		
		Set(value As Integer)
			SetColumnValue(Columns.Fk_NivelEnsino,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' Same rules as Fk_RefeicaoDiaHasValue. False clears the column to null; True writes 0 only
	 ''' when the column is null.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property Fk_NivelEnsinoHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_NivelEnsino).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_NivelEnsino)
			If Not value Then
				SetColumnValue(Columns.[Fk_NivelEnsino], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.Fk_NivelEnsino, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Null reads as 0 here too, so check Fk_EscalaoHasValue before treating 0 as a real key value.
	''' </summary>
	<XmlAttribute("Fk_Escalao")> _
    Public Property Fk_Escalao() As Integer
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escalao).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escalao)
            End If
		End Get		
		Set(value As Integer)
			SetColumnValue(Columns.Fk_Escalao,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' False clears Fk_Escalao to null; True supplies 0 only if it was null.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property Fk_EscalaoHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escalao).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escalao)
			If Not value Then
				SetColumnValue(Columns.[Fk_Escalao], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.Fk_Escalao, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Text column stored next to Fk_Escalao. Nothing in this class keeps the two consistent, so
	''' callers set each one themselves.
	''' </summary>
	<XmlAttribute("NomeEscalao")> _
    Public Property NomeEscalao() As String
	    
		Get
			Return GetColumnValue(Of String)(Columns.NomeEscalao)
		End Get		
		Set(value As String)
			SetColumnValue(Columns.NomeEscalao,Value)
		End Set		
		
	End Property
	
	''' <summary>
	''' A count that was never set reads as 0, so totals built from this property count nulls as
	''' zero.
	''' </summary>
	<XmlAttribute("RefeicoesMarcadas")> _
    Public Property RefeicoesMarcadas() As Integer
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesMarcadas).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesMarcadas)
            End If
		End Get		
		Set(value As Integer)
			SetColumnValue(Columns.RefeicoesMarcadas,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' Same HasValue rules as the other nullable columns, applied to RefeicoesMarcadas.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property RefeicoesMarcadasHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesMarcadas).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesMarcadas)
			If Not value Then
				SetColumnValue(Columns.[RefeicoesMarcadas], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.RefeicoesMarcadas, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Same null-to-0 getter; it is stored independently of RefeicoesMarcadas and is not derived
	''' from it here.
	''' </summary>
	<XmlAttribute("RefeicoesServidas")> _
    Public Property RefeicoesServidas() As Integer
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesServidas).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesServidas)
            End If
		End Get		
		Set(value As Integer)
			SetColumnValue(Columns.RefeicoesServidas,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' False clears RefeicoesServidas to null; True writes 0 only when it is null.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property RefeicoesServidasHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesServidas).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.RefeicoesServidas)
			If Not value Then
				SetColumnValue(Columns.[RefeicoesServidas], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.RefeicoesServidas, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Double column read with the same null-to-0 rule as the integer columns.
	''' </summary>
	<XmlAttribute("PrecoSenha")> _
    Public Property PrecoSenha() As Double
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSenha).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSenha)
            End If
		End Get		
		Set(value As Double)
			SetColumnValue(Columns.PrecoSenha,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' Reports whether PrecoSenha holds a non-null value.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property PrecoSenhaHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSenha).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            ' When HasValue is turned on for a null column, the Integer literal 0 below is what
            ' gets stored in this Double column.
            Dim initialValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSenha)
			If Not value Then
				SetColumnValue(Columns.[PrecoSenha], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.PrecoSenha, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Stored value only; this class never computes it from PrecoSenha or RefeicoesMarcadas.
	''' </summary>
	<XmlAttribute("ReceitaMarcadas")> _
    Public Property ReceitaMarcadas() As Double
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaMarcadas).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaMarcadas)
            End If
		End Get		
		Set(value As Double)
			SetColumnValue(Columns.ReceitaMarcadas,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' Same HasValue rules, applied to ReceitaMarcadas.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property ReceitaMarcadasHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaMarcadas).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaMarcadas)
			If Not value Then
				SetColumnValue(Columns.[ReceitaMarcadas], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.ReceitaMarcadas, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Stored value only, like ReceitaMarcadas; nothing here derives it from the served count.
	''' </summary>
	<XmlAttribute("ReceitaServidas")> _
    Public Property ReceitaServidas() As Double
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaServidas).HasValue Then
                Return 0
            Else
                Return GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaServidas)
            End If
		End Get		
		Set(value As Double)
			SetColumnValue(Columns.ReceitaServidas,Value)
		End Set		
		
	End Property
	 ''' <summary>
	 ''' Same HasValue rules, applied to ReceitaServidas.
	 ''' </summary>
	 <XmlIgnore()> _
    Public Property ReceitaServidasHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaServidas).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceitaServidas)
			If Not value Then
				SetColumnValue(Columns.[ReceitaServidas], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                SetColumnValue(Columns.ReceitaServidas, 0)
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Date columns have no natural zero, so a null CreatedOn reads as a fixed placeholder
	''' DateTime, built anew on each call. Code comparing against it must use that exact value, or
	''' check CreatedOnHasValue instead.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            End If
		End Get		
		Set(value As DateTime)
			' Assigning back a value that was read from a null column stores the placeholder date
			' as real data, not null.
			SetColumnValue(Columns.CreatedOn,Value)
		End Set		
		
	End Property
	 <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.[CreatedOn], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                ' Turning HasValue on for a null date stores the same placeholder the getter
                ' returns, so the two properties agree.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
		End Set		
		
	End Property
	''' <summary>
	''' 50-character audit text, passed through as given.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
	    
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get		
		Set(value As String)
			SetColumnValue(Columns.CreatedBy,Value)
		End Set		
		
	End Property
	
	''' <summary>
	''' Same placeholder-date rule as CreatedOn: a null reads as the fixed placeholder, never as
	''' null.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
	    
		Get
            If Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            End If
		End Get		
		Set(value As DateTime)
			SetColumnValue(Columns.ModifiedOn,Value)
		End Set		
		
	End Property
	 <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean	    
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
		Set(value As Boolean)
            Dim initialValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.[ModifiedOn], Nothing)
            ElseIf value And Not initialValue.HasValue Then
                ' Writes the same placeholder as the getter, mirroring CreatedOnHasValue.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
		End Set		
		
	End Property
	''' <summary>
	''' Same plain text pattern as CreatedBy.
	''' </summary>
	<XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
	    
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get		
		Set(value As String)
			SetColumnValue(Columns.ModifiedBy,Value)
		End Set		
		
	End Property
	
#End Region
	
	''' <summary>
	''' Creates and saves a new row in one call. The parameterless constructor applies defaults and
	''' marks the record new, then every column but the key is assigned from the arguments. Because
	''' these setters take non-nullable types, the numeric and date columns are always written with
	''' a value, never null, while string arguments pass through as given.
	''' </summary>
	public shared sub Insert( varFk_RefeicaoDia as Integer,  varTipoRegisto as String,  varDescricaoRegisto as String,  varFk_NivelEnsino as Integer,  varFk_Escalao as Integer,  varNomeEscalao as String,  varRefeicoesMarcadas as Integer,  varRefeicoesServidas as Integer,  varPrecoSenha as Double,  varReceitaMarcadas as Double,  varReceitaServidas as Double,  varCreatedOn as DateTime,  varCreatedBy as String,  varModifiedOn as DateTime,  varModifiedBy as String)
        Dim item as New RefeicaoSenha()
		
			 item.Fk_RefeicaoDia = varFk_RefeicaoDia
				
			 item.TipoRegisto = varTipoRegisto
				
			 item.DescricaoRegisto = varDescricaoRegisto
				
			 item.Fk_NivelEnsino = varFk_NivelEnsino
				
			 item.Fk_Escalao = varFk_Escalao
				
			 item.NomeEscalao = varNomeEscalao
				
			 item.RefeicoesMarcadas = varRefeicoesMarcadas
				
			 item.RefeicoesServidas = varRefeicoesServidas
				
			 item.PrecoSenha = varPrecoSenha
				
			 item.ReceitaMarcadas = varReceitaMarcadas
				
			 item.ReceitaServidas = varReceitaServidas
				
			 item.CreatedOn = varCreatedOn
				
			 item.CreatedBy = varCreatedBy
				
			 item.ModifiedOn = varModifiedOn
				
			 item.ModifiedBy = varModifiedBy
			' The user name passed to Save comes from the web request's identity when a request
			' context exists, and otherwise from the current thread's principal, so the method
			' also works outside a web request.
			If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
			
	end sub
	
    ''' <summary>
    ''' Overwrites an existing row without loading it first. A new object receives every column, key
    ''' included, from the arguments, so each column the caller does not mean to change must still
    ''' be passed its current value.
    ''' </summary>
    public shared sub Update( varPk_RefeicaoSenha as Integer, varFk_RefeicaoDia as Integer, varTipoRegisto as String, varDescricaoRegisto as String, varFk_NivelEnsino as Integer, varFk_Escalao as Integer, varNomeEscalao as String, varRefeicoesMarcadas as Integer, varRefeicoesServidas as Integer, varPrecoSenha as Double, varReceitaMarcadas as Double, varReceitaServidas as Double, varCreatedOn as DateTime, varCreatedBy as String, varModifiedOn as DateTime, varModifiedBy as String)
        Dim item as New RefeicaoSenha()
    
		    ' The key chooses which row the save writes to; no existence check is made here.
		    item.Pk_RefeicaoSenha = varPk_RefeicaoSenha
				
		 	 item.Fk_RefeicaoDia = varFk_RefeicaoDia
				
			 item.TipoRegisto = varTipoRegisto
				
			 item.DescricaoRegisto = varDescricaoRegisto
				
			 item.Fk_NivelEnsino = varFk_NivelEnsino
				
			 item.Fk_Escalao = varFk_Escalao
				
			 item.NomeEscalao = varNomeEscalao
				
			 item.RefeicoesMarcadas = varRefeicoesMarcadas
				
			 item.RefeicoesServidas = varRefeicoesServidas
				
			 item.PrecoSenha = varPrecoSenha
				
			 item.ReceitaMarcadas = varReceitaMarcadas
				
			 item.ReceitaServidas = varReceitaServidas
				
			 item.CreatedOn = varCreatedOn
				
			 item.CreatedBy = varCreatedBy
				
			 item.ModifiedOn = varModifiedOn
				
			 item.ModifiedBy = varModifiedBy
			' The constructor left the object flagged new, and clearing IsNew makes Save treat it
			' as an existing row to update instead.
			item.IsNew = False
            ' Same choice of user name as Insert: the request identity when available, otherwise
            ' the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
	end sub
	
#Region "Typed Columns"

    
    ''' <summary>
    ''' Typed column accessors index Schema.Columns by position, so each index must match the order
    ''' of the Add calls in GetTableSchema. Adding a column in the middle there shifts every later
    ''' index. This one is position 0, the key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RefeicaoSenhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property Fk_RefeicaoDiaColumn() As TableSchema.TableColumn
        Get
            ' Position 1, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property TipoRegistoColumn() As TableSchema.TableColumn
        Get
            ' Position 2; reading Schema here builds the schema first if needed.
            Return Schema.Columns(2)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property DescricaoRegistoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property Fk_EscalaoColumn() As TableSchema.TableColumn
        Get
            ' Position 5; the numbering follows the Add order, not the order of the Columns
            ' strings.
            Return Schema.Columns(5)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property NomeEscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property RefeicoesMarcadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property RefeicoesServidasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property PrecoSenhaColumn() As TableSchema.TableColumn
        Get
            ' Position 9, the first of the three Double columns.
            Return Schema.Columns(9)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property ReceitaMarcadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property ReceitaServidasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Position 12, the first audit column.
            Return Schema.Columns(12)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Position 15, the last column added in GetTableSchema.
            Return Schema.Columns(15)
        End Get
    End Property

    
#End Region

	
End Class
End Namespace
