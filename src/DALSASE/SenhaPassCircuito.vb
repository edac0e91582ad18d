' Maps rows of the T_SenhaPassCircuito table in the "SubSonicProviderGallerex" provider to
' SubSonic ActiveRecord objects with one typed property per column. Every constructor first calls
' SetSQLProps, which builds the shared table schema once, stores it in BaseSchema and registers it
' with the provider, so defaults and loads always have column metadata to work from. Property
' getters and setters read and write the record's column values by the names held in the Columns
' structure. The typed column accessors look columns up by position, so they depend on the order
' in which GetTableSchema adds them. The shared Insert and Update helpers build a record from
' loose arguments and save it under the current user's name.
Option Infer On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the T_SenhaPassCircuito table.
''' </summary>
<Serializable()> _
Public Class SenhaPassCircuito
    Inherits ActiveRecord(Of SenhaPassCircuito)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds an empty record to insert: the schema is built first because applying defaults needs
    ''' it, and MarkNew flags the record so a later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults is used instead of SetDefaults; with False,
    ''' neither is called, so the record starts without default values before being marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base SetDefaults call, which applies the column defaults to a new record.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key after applying defaults; MarkNew is not called, so
    ''' whether the record counts as new is left to the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row found by matching one column against a value, such as ("Fk_Aluno", 12).
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

	''' <summary>
	''' Shared so that the constructors and the Schema property reach the same one-time schema
	''' setup.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy accessor: the first read on a type that has never been constructed triggers the schema
    ''' build, and later reads return the cached BaseSchema.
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
	''' Runs at most once per type because of the IsSchemaInitialized guard. The order of the
	''' Columns.Add calls below fixes the positions 0 to 10 that the typed column accessors read, so
	''' inserting or reordering a column here shifts every later accessor.
	''' </summary>
	Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
        	'Schema declaration
        	Dim schema as TableSchema.Table = new TableSchema.Table("T_SenhaPassCircuito", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
        	schema.Columns = new TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
        	Dim colvarPkSenhaPassCircuito As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarPkSenhaPassCircuito.ColumnName = "Pk_SenhaPassCircuito"
        	colvarPkSenhaPassCircuito.DataType = DbType.Int32
        	colvarPkSenhaPassCircuito.MaxLength = 0
        	' The key is an identity column: the database assigns it on insert, so Insert never
        	' sets it and only Update passes it.
        	colvarPkSenhaPassCircuito.AutoIncrement = true
        	colvarPkSenhaPassCircuito.IsNullable = false
        	colvarPkSenhaPassCircuito.IsPrimaryKey = true
        	colvarPkSenhaPassCircuito.IsForeignKey = false
        	colvarPkSenhaPassCircuito.IsReadOnly = false
        	
        	schema.Columns.Add(colvarPkSenhaPassCircuito)
        	
        	Dim colvarFkAluno As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarFkAluno.ColumnName = "Fk_Aluno"
        	colvarFkAluno.DataType = DbType.Int32
        	colvarFkAluno.MaxLength = 0
        	colvarFkAluno.AutoIncrement = false
        	colvarFkAluno.IsNullable = false
        	colvarFkAluno.IsPrimaryKey = false
        	colvarFkAluno.IsForeignKey = false
        	colvarFkAluno.IsReadOnly = false
        	' DefaultSetting holds the SQL Server default expression as text; "((0))" means the
        	' column defaults to zero when the record takes database defaults.
        	colvarFkAluno.DefaultSetting = "((0))"
        	
        	schema.Columns.Add(colvarFkAluno)
        	
        	Dim colvarAnoLectivo As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarAnoLectivo.ColumnName = "AnoLectivo"
        	colvarAnoLectivo.DataType = DbType.Int32
        	colvarAnoLectivo.MaxLength = 0
        	colvarAnoLectivo.AutoIncrement = false
        	colvarAnoLectivo.IsNullable = false
        	colvarAnoLectivo.IsPrimaryKey = false
        	colvarAnoLectivo.IsForeignKey = false
        	colvarAnoLectivo.IsReadOnly = false
        	colvarAnoLectivo.DefaultSetting = "((0))"
        	
        	schema.Columns.Add(colvarAnoLectivo)
        	
        	Dim colvarAno As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarAno.ColumnName = "Ano"
        	' AnsiString maps to a non-Unicode string column, limited to 50 characters by
        	' MaxLength.
        	colvarAno.DataType = DbType.AnsiString
        	colvarAno.MaxLength = 50
        	colvarAno.AutoIncrement = false
        	colvarAno.IsNullable = false
        	colvarAno.IsPrimaryKey = false
        	colvarAno.IsForeignKey = false
        	colvarAno.IsReadOnly = false
        	
        	schema.Columns.Add(colvarAno)
        	
        	Dim colvarTurma As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarTurma.ColumnName = "Turma"
        	colvarTurma.DataType = DbType.AnsiString
        	' Turma allows up to 200 characters and has no default, so a value must be supplied
        	' before saving.
        	colvarTurma.MaxLength = 200
        	colvarTurma.AutoIncrement = false
        	colvarTurma.IsNullable = false
        	colvarTurma.IsPrimaryKey = false
        	colvarTurma.IsForeignKey = false
        	colvarTurma.IsReadOnly = false
        	
        	schema.Columns.Add(colvarTurma)
        	
        	Dim colvarFkDetalhesCircuito As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarFkDetalhesCircuito.ColumnName = "Fk_DetalhesCircuito"
        	colvarFkDetalhesCircuito.DataType = DbType.Int32
        	colvarFkDetalhesCircuito.MaxLength = 0
        	colvarFkDetalhesCircuito.AutoIncrement = false
        	colvarFkDetalhesCircuito.IsNullable = false
        	colvarFkDetalhesCircuito.IsPrimaryKey = false
        	colvarFkDetalhesCircuito.IsForeignKey = true
        	colvarFkDetalhesCircuito.IsReadOnly = false
        	colvarFkDetalhesCircuito.DefaultSetting = "((0))"
        	
        		' ForeignKeyTableName links this key to T_DetalhesCircuito, the table the
        		' DetalhesCircuito property reads from.
        		colvarFkDetalhesCircuito.ForeignKeyTableName = "T_DetalhesCircuito"
        	schema.Columns.Add(colvarFkDetalhesCircuito)
        	
        	Dim colvarFkMesOperacional As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarFkMesOperacional.ColumnName = "Fk_MesOperacional"
        	colvarFkMesOperacional.DataType = DbType.Int32
        	colvarFkMesOperacional.MaxLength = 0
        	colvarFkMesOperacional.AutoIncrement = false
        	colvarFkMesOperacional.IsNullable = false
        	colvarFkMesOperacional.IsPrimaryKey = false
        	colvarFkMesOperacional.IsForeignKey = true
        	colvarFkMesOperacional.IsReadOnly = false
        	colvarFkMesOperacional.DefaultSetting = "((0))"
        	
        		' Links Fk_MesOperacional to T_MesOperacional, used by the MesOperacional
        		' property.
        		colvarFkMesOperacional.ForeignKeyTableName = "T_MesOperacional"
        	schema.Columns.Add(colvarFkMesOperacional)
        	
        	Dim colvarCreatedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarCreatedOn.ColumnName = "CreatedOn"
        	colvarCreatedOn.DataType = DbType.DateTime
        	colvarCreatedOn.MaxLength = 0
        	colvarCreatedOn.AutoIncrement = false
        	colvarCreatedOn.IsNullable = false
        	colvarCreatedOn.IsPrimaryKey = false
        	colvarCreatedOn.IsForeignKey = false
        	colvarCreatedOn.IsReadOnly = false
        	' "(getdate())" makes the database fill in the current server time when no value is
        	' given.
        	colvarCreatedOn.DefaultSetting = "(getdate())"
        	
        	schema.Columns.Add(colvarCreatedOn)
        	
        	Dim colvarModifiedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarModifiedOn.ColumnName = "ModifiedOn"
        	colvarModifiedOn.DataType = DbType.DateTime
        	colvarModifiedOn.MaxLength = 0
        	colvarModifiedOn.AutoIncrement = false
        	colvarModifiedOn.IsNullable = false
        	colvarModifiedOn.IsPrimaryKey = false
        	colvarModifiedOn.IsForeignKey = false
        	colvarModifiedOn.IsReadOnly = false
        	colvarModifiedOn.DefaultSetting = "(getdate())"
        	
        	schema.Columns.Add(colvarModifiedOn)
        	
        	Dim colvarCreatedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarCreatedBy.ColumnName = "CreatedBy"
        	colvarCreatedBy.DataType = DbType.AnsiString
        	colvarCreatedBy.MaxLength = 255
        	colvarCreatedBy.AutoIncrement = false
        	' CreatedBy and ModifiedBy are the only nullable columns; every other column is
        	' declared non-null.
        	colvarCreatedBy.IsNullable = true
        	colvarCreatedBy.IsPrimaryKey = false
        	colvarCreatedBy.IsForeignKey = false
        	colvarCreatedBy.IsReadOnly = false
        	
        	schema.Columns.Add(colvarCreatedBy)
        	
        	Dim colvarModifiedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
        	colvarModifiedBy.ColumnName = "ModifiedBy"
        	colvarModifiedBy.DataType = DbType.AnsiString
        	colvarModifiedBy.MaxLength = 255
        	colvarModifiedBy.AutoIncrement = false
        	colvarModifiedBy.IsNullable = true
        	colvarModifiedBy.IsPrimaryKey = false
        	colvarModifiedBy.IsForeignKey = false
        	colvarModifiedBy.IsReadOnly = false
        	
        	schema.Columns.Add(colvarModifiedBy)
        	
        	' Caches the finished schema for the Schema property, then registers it with the
        	' provider under the table name so provider-level lookups by "T_SenhaPassCircuito"
        	' find it.
        	BaseSchema = schema
        	' Add this table as a Type
        	DataService.Providers("SubSonicProviderGallerex").AddSchema("T_SenhaPassCircuito", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
	''' <summary>
	''' Returns a new query over this table, built from the lazily created schema.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"
  
    ''' <summary>
    ''' The XmlAttribute names let XML serialization write each column as an attribute with the same
    ''' name as the database column.
    ''' </summary>
    <XmlAttribute("Pk_SenhaPassCircuito")> _
    Public Property Pk_SenhaPassCircuito As Integer
        Get
            ' Reads the key as an Integer through the base class's column store, using the name
            ' held in Columns.
            Return GetColumnValue(Of Integer)(Columns.Pk_SenhaPassCircuito)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_SenhaPassCircuito, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property
      
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
      
    <XmlAttribute("Ano")> _
    Public Property Ano As String
        Get
            ' Ano is read as a String, so a missing value comes back as Nothing rather than as an
            ' empty string.
            Return GetColumnValue(Of String)(Columns.Ano)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
      
    <XmlAttribute("Turma")> _
    Public Property Turma As String
        Get
            Return GetColumnValue(Of String)(Columns.Turma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Turma, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_DetalhesCircuito")> _
    Public Property Fk_DetalhesCircuito As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_DetalhesCircuito)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_DetalhesCircuito, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_MesOperacional")> _
    Public Property Fk_MesOperacional As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_MesOperacional)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MesOperacional, value)
        End Set
    End Property
      
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            ' CreatedOn is typed as a non-nullable DateTime to match the non-null schema column.
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
      
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
      
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
      
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
#End Region
    

    
#Region "ForeignKey Properties"

	''' <summary>
	''' Returns a DetalhesCircuito ActiveRecord object related to this SenhaPassCircuito
	''' 
	''' </summary>
	Public Property DetalhesCircuito() As DetalhesCircuito
		Get
			' Calls DetalhesCircuito.FetchByID with the current foreign key on every read; nothing
			' is cached on this record.
			Return DetalhesCircuito.FetchByID(Me.Fk_DetalhesCircuito)
		End Get
		Set(ByVal value As DetalhesCircuito)
			 ' Stores only the related record's key; passing Nothing throws a
			 ' NullReferenceException when Pk_DetalhesCircuito is read.
			 Me.SetColumnValue("Fk_DetalhesCircuito", value.Pk_DetalhesCircuito)
		End Set
	End Property
	
	
	''' <summary>
	''' Returns a MesOperacional ActiveRecord object related to this SenhaPassCircuito
	''' 
	''' </summary>
	Public Property MesOperacional() As MesOperacional
		Get
			' Looks up the related MesOperacional by the current Fk_MesOperacional on every read.
			Return MesOperacional.FetchByID(Me.Fk_MesOperacional)
		End Get
		Set(ByVal value As MesOperacional)
			 ' Copies the related record's Pk_MesOperacional into this record's foreign key
			 ' column.
			 Me.SetColumnValue("Fk_MesOperacional", value.Pk_MesOperacional)
		End Set
	End Property
	
	
#End Region


#Region "ObjectDataSource support"

	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varAnoLectivo As Integer, ByVal varAno As String, ByVal varTurma As String, ByVal varFk_DetalhesCircuito As Integer, ByVal varFk_MesOperacional As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
		' The parameterless constructor applies defaults and marks the record new, so the Save
		' below inserts a row and the identity key comes from the database.
		Dim item As SenhaPassCircuito = New SenhaPassCircuito()
		item.Fk_Aluno = varFk_Aluno
		item.AnoLectivo = varAnoLectivo
		item.Ano = varAno
		item.Turma = varTurma
		item.Fk_DetalhesCircuito = varFk_DetalhesCircuito
		item.Fk_MesOperacional = varFk_MesOperacional
		' The audit columns are written from the arguments as given, so the caller supplies the
		' creation and modification times.
		item.CreatedOn = varCreatedOn
		item.ModifiedOn = varModifiedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedBy = varModifiedBy
		' Outside a web request HttpContext.Current is Nothing, so the save falls back to the
		' thread principal's identity name as the user who made the change.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(ByVal varPk_SenhaPassCircuito As Integer, ByVal varFk_Aluno As Integer, ByVal varAnoLectivo As Integer, ByVal varAno As String, ByVal varTurma As String, ByVal varFk_DetalhesCircuito As Integer, ByVal varFk_MesOperacional As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
		' Builds a detached record from the arguments rather than loading the row first, so every
		' column is overwritten with the values passed in.
		Dim item As SenhaPassCircuito = New SenhaPassCircuito()
		item.Pk_SenhaPassCircuito = varPk_SenhaPassCircuito
		item.Fk_Aluno = varFk_Aluno
		item.AnoLectivo = varAnoLectivo
		item.Ano = varAno
		item.Turma = varTurma
		item.Fk_DetalhesCircuito = varFk_DetalhesCircuito
		item.Fk_MesOperacional = varFk_MesOperacional
		item.CreatedOn = varCreatedOn
		item.ModifiedOn = varModifiedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedBy = varModifiedBy
		' Clearing IsNew makes Save update the row identified by varPk_SenhaPassCircuito instead
		' of inserting a new one.
		item.IsNew = False
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

#End Region

    
    
#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_SenhaPassCircuitoColumn() As TableSchema.TableColumn
        Get
            ' Position 0 holds Pk_SenhaPassCircuito because it is the first column added in
            ' GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            ' Position 1 is Fk_Aluno, the second column added; each of these accessors follows the
            ' same add order.
            Return Schema.Columns(1)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property Fk_DetalhesCircuitoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property Fk_MesOperacionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Position 10 is ModifiedBy, the last of the eleven columns added.
            Return Schema.Columns(10)
        End Get
    End Property

    
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the column names as shared strings so the property accessors and callers share one
	''' spelling of each column name.
	''' </summary>
	Public Structure Columns
		
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member, which this
		 ''' otherwise unused field provides.
		 ''' </summary>
		 Dim x As Integer
		 Shared Pk_SenhaPassCircuito As String = "Pk_SenhaPassCircuito"
		 Shared Fk_Aluno As String = "Fk_Aluno"
		 Shared AnoLectivo As String = "AnoLectivo"
		 Shared Ano As String = "Ano"
		 Shared Turma As String = "Turma"
		 Shared Fk_DetalhesCircuito As String = "Fk_DetalhesCircuito"
		 Shared Fk_MesOperacional As String = "Fk_MesOperacional"
		 Shared CreatedOn As String = "CreatedOn"
		 Shared ModifiedOn As String = "ModifiedOn"
		 Shared CreatedBy As String = "CreatedBy"
		 Shared ModifiedBy As String = "ModifiedBy"
		
		
	End Structure
#End Region
	
End Class
End Namespace
