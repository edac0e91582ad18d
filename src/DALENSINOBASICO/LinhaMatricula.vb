' Maps rows of the M_LinhaMatricula table onto a SubSonic ActiveRecord, which holds one row's
' column values and reads and writes them by column name. Each constructor first makes sure the
' shared table schema exists. That schema is built once, stored in BaseSchema and registered with
' the SubSonic provider. The constructor then either applies defaults and marks the record new, or
' loads an existing row. Nullable columns are exposed as non-null values with fixed fallbacks,
' each paired with a HasValue property that reads or sets the null state. Shared Insert and Update
' helpers fill a record from arguments and save it under the current user's name.
Imports InovarMais.Avaliacoes
Imports InovarMais.Core
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the M_LinhaMatricula table.
''' </summary>
<Serializable()> _
Public Class LinhaMatricula
    Inherits ActiveRecord(Of LinhaMatricula)
	
#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Builds an unsaved record. The schema comes first so the column definitions exist before
	''' defaults are applied, and MarkNew then leaves the record flagged as new.
	''' </summary>
	Public Sub New()
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
	
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With
    ''' useDatabaseDefaults False the columns get no defaults at all, and with True ForceDefaults is
    ''' used instead. The record is still marked new either way.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        MyBase.New()
        SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub
	
	''' <summary>
	''' Single entry point for the default-setting step, shared by the parameterless, key and
	''' column-value constructors.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads an existing row by primary key. The base class's parameterless constructor runs
	''' implicitly, and defaults are set before the load runs. No MarkNew call is made on this path.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	
	''' <summary>
	''' Works like the key constructor but finds the row by one column, named as in Columns. For
	''' example, pass Columns.Fk_Matricula with 12 to load the row whose FK_Matricula is 12.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Shared so that Schema can call it without an instance. It only delegates to GetTableSchema,
	''' which performs the one-time build.
	''' </summary>
	Protected Overloads Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
	
#End Region
	
#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema on first access when shared code runs before any instance has been
	''' constructed, for example the ordinal column accessors or CreateQuery.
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
	''' Defines the twelve columns in a fixed order. The ordinal accessors in Table Struct depend on
	''' that order, so inserting or moving an Add call shifts their indexes.
	''' </summary>
	Private Shared Sub GetTableSchema()           
        ' Guard so that later constructions reuse the schema instead of rebuilding and
        ' re-registering it.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("M_LinhaMatricula", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            
            Dim colvarPkLinhaMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkLinhaMatricula.ColumnName = "PK_LinhaMatricula"
            colvarPkLinhaMatricula.DataType = DbType.Int32
            colvarPkLinhaMatricula.MaxLength = 0
            ' The key is flagged auto-increment and non-nullable, so its value comes from the
            ' database; Insert never assigns it.
            colvarPkLinhaMatricula.AutoIncrement = True
            colvarPkLinhaMatricula.IsNullable = False
            colvarPkLinhaMatricula.IsPrimaryKey = True
            colvarPkLinhaMatricula.IsForeignKey = False
            colvarPkLinhaMatricula.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkLinhaMatricula)
            
            Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkMatricula.ColumnName = "FK_Matricula"
            colvarFkMatricula.DataType = DbType.Int32
            colvarFkMatricula.MaxLength = 0
            colvarFkMatricula.AutoIncrement = False
            ' This column and every later one are nullable. Their properties turn a database null
            ' into a fallback value and expose the null state through a HasValue property.
            colvarFkMatricula.IsNullable = True
            colvarFkMatricula.IsPrimaryKey = False
            colvarFkMatricula.IsForeignKey = False
            colvarFkMatricula.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkMatricula)
            
            Dim colvarFkOfertaTurno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkOfertaTurno.ColumnName = "FK_OfertaTurno"
            colvarFkOfertaTurno.DataType = DbType.Int32
            colvarFkOfertaTurno.MaxLength = 0
            colvarFkOfertaTurno.AutoIncrement = False
            colvarFkOfertaTurno.IsNullable = True
            colvarFkOfertaTurno.IsPrimaryKey = False
            colvarFkOfertaTurno.IsForeignKey = False
            colvarFkOfertaTurno.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkOfertaTurno)
            
            Dim colvarFkSituacaoMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkSituacaoMatricula.ColumnName = "FK_SituacaoMatricula"
            colvarFkSituacaoMatricula.DataType = DbType.Int32
            colvarFkSituacaoMatricula.MaxLength = 0
            colvarFkSituacaoMatricula.AutoIncrement = False
            colvarFkSituacaoMatricula.IsNullable = True
            colvarFkSituacaoMatricula.IsPrimaryKey = False
            colvarFkSituacaoMatricula.IsForeignKey = False
            colvarFkSituacaoMatricula.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkSituacaoMatricula)
            
            Dim colvarDataSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataSituacao.ColumnName = "DataSituacao"
            colvarDataSituacao.DataType = DbType.DateTime
            colvarDataSituacao.MaxLength = 0
            colvarDataSituacao.AutoIncrement = False
            colvarDataSituacao.IsNullable = True
            colvarDataSituacao.IsPrimaryKey = False
            colvarDataSituacao.IsForeignKey = False
            colvarDataSituacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarDataSituacao)
            
            Dim colvarTransitaAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTransitaAno.ColumnName = "TransitaAno"
            colvarTransitaAno.DataType = DbType.Boolean
            colvarTransitaAno.MaxLength = 0
            colvarTransitaAno.AutoIncrement = False
            colvarTransitaAno.IsNullable = True
            colvarTransitaAno.IsPrimaryKey = False
            colvarTransitaAno.IsForeignKey = False
            colvarTransitaAno.IsReadOnly = False
            schemaTable.Columns.Add(colvarTransitaAno)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' CreatedBy and ModifiedBy are the only text columns: non-Unicode and at most 50
            ' characters. Their properties have no fallback and no HasValue companion.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarMelhoriaSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMelhoriaSecundario.ColumnName = "MelhoriaSecundario"
            colvarMelhoriaSecundario.DataType = DbType.Boolean
            colvarMelhoriaSecundario.MaxLength = 0
            colvarMelhoriaSecundario.AutoIncrement = False
            colvarMelhoriaSecundario.IsNullable = True
            colvarMelhoriaSecundario.IsPrimaryKey = False
            colvarMelhoriaSecundario.IsForeignKey = False
            colvarMelhoriaSecundario.IsReadOnly = False
            schemaTable.Columns.Add(colvarMelhoriaSecundario)
            
            Dim colvarGrau As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarGrau.ColumnName = "Grau"
            colvarGrau.DataType = DbType.Int32
            colvarGrau.MaxLength = 0
            colvarGrau.AutoIncrement = False
            colvarGrau.IsNullable = True
            colvarGrau.IsPrimaryKey = False
            colvarGrau.IsForeignKey = False
            colvarGrau.IsReadOnly = False
            schemaTable.Columns.Add(colvarGrau)
            
            ' Assigned before registration so that the Schema property, CreateQuery and the
            ' ordinal accessors all see this table definition from here on.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_LinhaMatricula",schemaTable)
        End If
    End Sub
	
	''' <summary>
	''' Going through Schema guarantees the table definition exists before the Query is built, even
	''' when no instance has been created.
	''' </summary>
	Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
	
#End Region
	
#Region "Props"
	  
    ''' <summary>
    ''' The primary key is read as a plain Integer. It is non-nullable in the schema, so it has no
    ''' HasValue companion.
    ''' </summary>
    <XmlAttribute("Pk_LinhaMatricula")> _
    Public Property Pk_LinhaMatricula() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatricula)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LinhaMatricula, value)
        End Set
    End Property
	  
    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
            ' A null column reads as 0, which cannot be told apart from a stored 0. Check
            ' Fk_MatriculaHasValue when the difference matters.
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
            Return If(ret.HasValue, ret.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML. Serialization therefore carries only the Fk_Matricula
    ''' attribute, and a null column is written as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue() As Boolean
		Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Matricula).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The setter follows three rules: False stores Nothing; True on a null column stores
            ' the fallback 0; True on a column that already has a value keeps it. Example: with 7
            ' stored, setting True leaves 7, while setting False makes the column null and
            ' Fk_Matricula then reads 0. The other HasValue setters follow the same pattern, each
            ' with its own fallback.
            Dim isNull As Boolean = Not GetColumnValue(Of Integer?)(Columns.Fk_Matricula).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_Matricula, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_Matricula, 0)
            End If
        End Set
	End Property
	  
    <XmlAttribute("Fk_OfertaTurno")> _
    Public Property Fk_OfertaTurno() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurno)
            Return If(ret.HasValue, ret.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_OfertaTurno, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_OfertaTurnoHasValue() As Boolean
		Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurno).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurno).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_OfertaTurno, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_OfertaTurno, 0)
            End If
        End Set
	End Property
	  
    <XmlAttribute("Fk_SituacaoMatricula")> _
    Public Property Fk_SituacaoMatricula() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SituacaoMatricula)
            Return If(ret.HasValue, ret.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_SituacaoMatricula, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_SituacaoMatriculaHasValue() As Boolean
		Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_SituacaoMatricula).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of Integer?)(Columns.Fk_SituacaoMatricula).HasValue
            If Not value Then
                SetColumnValue(Columns.Fk_SituacaoMatricula, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_SituacaoMatricula, 0)
            End If
        End Set
	End Property
	  
    <XmlAttribute("DataSituacao")> _
    Public Property DataSituacao() As DateTime
        Get
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSituacao)
            ' A null column reads as the fixed fallback date built here. DataSituacaoHasValue
            ' writes that same date when switched on from null, so reading after that returns the
            ' fallback.
            Return If(ret.HasValue, ret.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSituacao, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataSituacaoHasValue() As Boolean
		Get
            Return GetColumnValue(Of DateTime?)(Columns.DataSituacao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of DateTime?)(Columns.DataSituacao).HasValue
            If Not value Then
                SetColumnValue(Columns.DataSituacao, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.DataSituacao, New DateTime(1900, 1, 1))
            End If
        End Set
	End Property
	  
    <XmlAttribute("TransitaAno")> _
    Public Property TransitaAno() As Boolean
        Get
            Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.TransitaAno)
            ' A null column reads as False, so a stored False and a null look the same here.
            ' TransitaAnoHasValue tells the two apart.
            Return If(ret.HasValue, ret.Value, False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.TransitaAno, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TransitaAnoHasValue() As Boolean
		Get
            Return GetColumnValue(Of Boolean?)(Columns.TransitaAno).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of Boolean?)(Columns.TransitaAno).HasValue
            If Not value Then
                SetColumnValue(Columns.TransitaAno, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.TransitaAno, False)
            End If
        End Set
	End Property
	  
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            Return If(ret.HasValue, ret.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
		Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
	End Property
	  
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' There is no fallback here: the getter passes through whatever GetColumnValue gives
            ' for this column.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
	  
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            Return If(ret.HasValue, ret.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
		Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
	End Property
	  
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
	  
    <XmlAttribute("MelhoriaSecundario")> _
    Public Property MelhoriaSecundario() As Boolean
        Get
            Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.MelhoriaSecundario)
            Return If(ret.HasValue, ret.Value, False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.MelhoriaSecundario, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property MelhoriaSecundarioHasValue() As Boolean
		Get
            Return GetColumnValue(Of Boolean?)(Columns.MelhoriaSecundario).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of Boolean?)(Columns.MelhoriaSecundario).HasValue
            If Not value Then
                SetColumnValue(Columns.MelhoriaSecundario, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.MelhoriaSecundario, False)
            End If
        End Set
	End Property
	  
    <XmlAttribute("Grau")> _
    Public Property Grau() As Integer
        Get
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Grau)
            ' Grau uses 0 as its null fallback, as the integer foreign-key columns do.
            Return If(ret.HasValue, ret.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Grau, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property GrauHasValue() As Boolean
		Get
            Return GetColumnValue(Of Integer?)(Columns.Grau).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = Not GetColumnValue(Of Integer?)(Columns.Grau).HasValue
            If Not value Then
                SetColumnValue(Columns.Grau, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Grau, 0)
            End If
        End Set
	End Property
	 
#End Region
	
#Region "Insert, Update & Delete Methods"
    ''' <summary>
    ''' Creates a record through the parameterless constructor, assigns every column except the
    ''' auto-increment key, and saves it. Every nullable column receives a concrete value, so this
    ''' path cannot store nulls. To store nulls, build an instance and use the HasValue setters.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Matricula As Integer, ByVal varFk_OfertaTurno As Integer, ByVal varFk_SituacaoMatricula As Integer, ByVal varDataSituacao As DateTime, ByVal varTransitaAno As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMelhoriaSecundario As Boolean, ByVal varGrau As Integer)
        Dim item As New LinhaMatricula()
		
        item.Fk_Matricula = varFk_Matricula
		
        item.Fk_OfertaTurno = varFk_OfertaTurno
		
        item.Fk_SituacaoMatricula = varFk_SituacaoMatricula
		
        item.DataSituacao = varDataSituacao
		
        item.TransitaAno = varTransitaAno
		
        item.CreatedOn = varCreatedOn
		
        item.CreatedBy = varCreatedBy
		
        item.ModifiedOn = varModifiedOn
		
        item.ModifiedBy = varModifiedBy
		
        item.MelhoriaSecundario = varMelhoriaSecundario
		
        item.Grau = varGrau
		
        ' Inside a web request, the request user's name is passed to Save. Otherwise the current
        ' thread principal's name is used.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row identified by varPk_LinhaMatricula without loading it first,
    ''' including CreatedOn and CreatedBy. Callers must pass the existing values for any column they
    ''' want to keep.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_LinhaMatricula As Integer, ByVal varFk_Matricula As Integer, ByVal varFk_OfertaTurno As Integer, ByVal varFk_SituacaoMatricula As Integer, ByVal varDataSituacao As DateTime, ByVal varTransitaAno As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMelhoriaSecundario As Boolean, ByVal varGrau As Integer)
        Dim item As New LinhaMatricula()
		
        item.Pk_LinhaMatricula = varPk_LinhaMatricula
		
        item.Fk_Matricula = varFk_Matricula
		
        item.Fk_OfertaTurno = varFk_OfertaTurno
		
        item.Fk_SituacaoMatricula = varFk_SituacaoMatricula
		
        item.DataSituacao = varDataSituacao
		
        item.TransitaAno = varTransitaAno
		
        item.CreatedOn = varCreatedOn
		
        item.CreatedBy = varCreatedBy
		
        item.ModifiedOn = varModifiedOn
		
        item.ModifiedBy = varModifiedBy
		
        item.MelhoriaSecundario = varMelhoriaSecundario
		
        item.Grau = varGrau
		
        ' Clears the new flag set by the constructor so that Save takes the update path for the
        ' existing row instead of inserting one.
        item.IsNew = False
		
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			
        End If
    End Sub
	
#End Region
	
	
#Region "Table Struct"
    ''' <summary>
    ''' These are ordinal lookups into Schema.Columns, and each index must match the Add order in
    ''' GetTableSchema. For example, index 4 is DataSituacao, the fifth column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LinhaMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_OfertaTurnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_SituacaoMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataSituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property TransitaAnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property MelhoriaSecundarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property GrauColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Holds the column names exactly as declared in the schema, used as keys for GetColumnValue,
	''' SetColumnValue and LoadByParam. The field Pk_LinhaMatricula maps to the column name
	''' PK_LinhaMatricula.
	''' </summary>
	Public Structure Columns
		
		 Public x As Integer
		 Public Shared Pk_LinhaMatricula As String = "PK_LinhaMatricula"
		 Public Shared Fk_Matricula As String = "FK_Matricula"
		 Public Shared Fk_OfertaTurno As String = "FK_OfertaTurno"
		 Public Shared Fk_SituacaoMatricula As String = "FK_SituacaoMatricula"
		 Public Shared DataSituacao As String = "DataSituacao"
		 Public Shared TransitaAno As String = "TransitaAno"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 Public Shared MelhoriaSecundario As String = "MelhoriaSecundario"
		 Public Shared Grau As String = "Grau"
		
	End Structure
	
#End Region
	
End Class
End Namespace
