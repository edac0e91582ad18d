' Maps one row of the M_PreMatriculasDisciplinas12ano table, reached through the
' SubSonicProviderEnsinoBasico provider, onto an ActiveRecord object with one property per column.
' Every constructor and the Schema property call SetSQLProps, which builds the shared table schema
' once and registers it with the provider; everything else reads that schema. Column values are
' read and written by name through the Columns structure, while the xxxColumn accessors pick
' columns by position, so both depend on the names and order set in GetTableSchema. The shared
' Insert and Update build a fresh instance, fill every column and save it under the current user's
' name.
#Region "Imports"
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

#End Region

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the M_PreMatriculasDisciplinas12ano table.
	''' </summary>
	<Serializable()> _
Public Class PreMatriculasDisciplinas12ano
Inherits ActiveRecord(Of PreMatriculasDisciplinas12ano)

#Region " Default Setting "
#Region "Constructors"
''' <summary>
''' Initializes a new instance of the <see cref="PreMatriculasDisciplinas12ano" /> class.
''' </summary>
Public Sub New()
    ' The schema has to exist before defaults are applied or any column is touched, so SetSQLProps
    ' runs first in every constructor.
    SetSQLProps()
    ' Defaults are applied before MarkNew, so the object starts as an unsaved row already holding
    ' those defaults.
    Me.InitSetDefaults()
    ' Marking the object new makes a later Save treat it as a row to insert.
    MarkNew()
End Sub
''' <summary>
''' Initializes a new instance of the <see cref="PreMatriculasDisciplinas12ano" /> class.
''' </summary>
Public Sub New(useDatabaseDefaults As Boolean)
    SetSQLProps()
    ' Only a True argument applies database defaults through ForceDefaults; with False, no
    ' defaults of either kind are applied, unlike the parameterless constructor.
    If useDatabaseDefaults
        ForceDefaults()
        
    End If
    ' Marked new whichever branch ran, so Save inserts.
    MarkNew()
End Sub
    ''' <summary>
    ''' Shared by the loading constructors so defaults are in place before LoadByKey or LoadByParam
    ''' fills the columns.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

''' <summary>
''' Initializes a new instance of the <see cref="PreMatriculasDisciplinas12ano" /> class.
''' </summary>
''' <param name="keyID">The key ID.</param>
Public Sub New(ByVal keyID As Object)
	' Tabs and spaces are mixed in these lines, but the call order is the same as in the other
	' constructors: schema, defaults, then load.
	SetSQLProps()
    InitSetDefaults()
	' No MarkNew here: the object's state after loading comes from LoadByKey, keyed on the single
	' primary key column PK_PreMatriculasDisciplinas12ano.
	LoadByKey(keyID)
End Sub
''' <summary>
''' Initializes a new instance of the <see cref="PreMatriculasDisciplinas12ano" /> class.
''' </summary>
''' <param name="columnName">Name of the column.</param>
''' <param name="columnValue">The column value.</param>
Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
	' The column name passed in should be one of the database names held in the Columns structure,
	' such as "FK_Disciplina", because LoadByParam matches it against the schema.
	SetSQLProps()
    InitSetDefaults()
	' When several rows match the column value, which one is loaded is decided by LoadByParam, not
	' by this class.
	LoadByParam(columnName,columnValue)
End Sub


    ''' <summary>
    ''' Shared and idempotent: it only forwards to GetTableSchema, whose IsSchemaInitialized check
    ''' keeps the schema from being built twice.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
            GetTableSchema()
    End Sub

#End Region

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Gets the schema.
	''' </summary>
	''' <value>The schema.</value>
Public Shared ReadOnly Property Schema() As TableSchema.Table
    Get
        ' Lazily builds the schema on first access, so shared callers such as CreateQuery and the
        ' column accessors work even before any instance exists.
        If BaseSchema Is Nothing Then
            SetSQLProps()
        End If
        ' After SetSQLProps this holds the schema assigned at the end of GetTableSchema.
        Return BaseSchema
    End Get
End Property
    Private Shared Sub GetTableSchema()
        ' Guards the whole build, so the column list and the provider registration happen only
        ' once per schema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_PreMatriculasDisciplinas12ano", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkPreMatriculasDisciplinas12ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkPreMatriculasDisciplinas12ano.ColumnName = "PK_PreMatriculasDisciplinas12ano"
            colvarPkPreMatriculasDisciplinas12ano.DataType = DbType.Int32
            colvarPkPreMatriculasDisciplinas12ano.MaxLength = 0
            ' Because this is AutoIncrement, the value set on a new object is not the one the
            ' inserted row ends up with.
            colvarPkPreMatriculasDisciplinas12ano.AutoIncrement = True
            colvarPkPreMatriculasDisciplinas12ano.IsNullable = False
            colvarPkPreMatriculasDisciplinas12ano.IsPrimaryKey = True
            colvarPkPreMatriculasDisciplinas12ano.IsForeignKey = False
            colvarPkPreMatriculasDisciplinas12ano.IsReadOnly = False
            
            ' The order of these Add calls fixes the column indexes: this becomes index 0, as read
            ' by Pk_PreMatriculasDisciplinas12anoColumn, so reordering or inserting an Add shifts
            ' every index used in the accessors further down.
            schema.Columns.Add(colvarPkPreMatriculasDisciplinas12ano)
            
            ' Index 1. Despite its name, this column and the other FK_ columns are declared with
            ' IsForeignKey False, so the schema records no relation to another table.
            Dim colvarFkRenovacaoMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkRenovacaoMatricula.ColumnName = "FK_RenovacaoMatricula"
            colvarFkRenovacaoMatricula.DataType = DbType.Int32
            colvarFkRenovacaoMatricula.MaxLength = 0
            colvarFkRenovacaoMatricula.AutoIncrement = False
            ' Nullable, which is why its property reads a Nullable(Of Integer) and has a companion
            ' HasValue flag.
            colvarFkRenovacaoMatricula.IsNullable = True
            colvarFkRenovacaoMatricula.IsPrimaryKey = False
            colvarFkRenovacaoMatricula.IsForeignKey = False
            colvarFkRenovacaoMatricula.IsReadOnly = False
            
            schema.Columns.Add(colvarFkRenovacaoMatricula)
            
            ' Index 2, a nullable Int32 like the column before it.
            Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "FK_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            colvarFkDisciplina.IsNullable = True
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            
            schema.Columns.Add(colvarFkDisciplina)
            
            ' Index 3.
            Dim colvarFkGrupoOpcaoDisciplinar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkGrupoOpcaoDisciplinar.ColumnName = "FK_GrupoOpcaoDisciplinar"
            colvarFkGrupoOpcaoDisciplinar.DataType = DbType.Int32
            colvarFkGrupoOpcaoDisciplinar.MaxLength = 0
            colvarFkGrupoOpcaoDisciplinar.AutoIncrement = False
            colvarFkGrupoOpcaoDisciplinar.IsNullable = True
            colvarFkGrupoOpcaoDisciplinar.IsPrimaryKey = False
            colvarFkGrupoOpcaoDisciplinar.IsForeignKey = False
            colvarFkGrupoOpcaoDisciplinar.IsReadOnly = False
            
            schema.Columns.Add(colvarFkGrupoOpcaoDisciplinar)
            
            ' Index 4.
            Dim colvarFkTipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkTipoDisciplina.ColumnName = "FK_TipoDisciplina"
            colvarFkTipoDisciplina.DataType = DbType.Int32
            colvarFkTipoDisciplina.MaxLength = 0
            colvarFkTipoDisciplina.AutoIncrement = False
            colvarFkTipoDisciplina.IsNullable = True
            colvarFkTipoDisciplina.IsPrimaryKey = False
            colvarFkTipoDisciplina.IsForeignKey = False
            colvarFkTipoDisciplina.IsReadOnly = False
            
            schema.Columns.Add(colvarFkTipoDisciplina)
            
            ' Index 5, a plain nullable Int32 rather than a key column.
            Dim colvarAnoEscolarMatriculaDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoEscolarMatriculaDisciplina.ColumnName = "AnoEscolarMatriculaDisciplina"
            colvarAnoEscolarMatriculaDisciplina.DataType = DbType.Int32
            colvarAnoEscolarMatriculaDisciplina.MaxLength = 0
            colvarAnoEscolarMatriculaDisciplina.AutoIncrement = False
            colvarAnoEscolarMatriculaDisciplina.IsNullable = True
            colvarAnoEscolarMatriculaDisciplina.IsPrimaryKey = False
            colvarAnoEscolarMatriculaDisciplina.IsForeignKey = False
            colvarAnoEscolarMatriculaDisciplina.IsReadOnly = False
            
            schema.Columns.Add(colvarAnoEscolarMatriculaDisciplina)
            
            ' Index 6; the first of the four audit columns, stored as a nullable DateTime.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedOn)
            
            ' Index 7; an ANSI string limited to 50 characters, so longer user names do not fit
            ' the declared length.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedBy)
            
            ' Index 8.
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedOn)
            
            ' Index 9, the last column; the highest index used by ModifiedByColumn.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedBy)
            
            ' BaseSchema is set before the provider registration, so the Schema property already
            ' returns this table even though AddSchema has not yet run.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_PreMatriculasDisciplinas12ano",schema)
        End If
    End Sub
    
#End Region

    	
	''' <summary>
	''' Creates a new <see cref="Query" /> instance for this table.
	''' </summary>
	''' <returns>A <see cref="Query" /> instance.</returns>
	Public Shared Function CreateQuery() As Query
		' Going through Schema rather than BaseSchema guarantees the schema is built before the
		' query is created.
		Return New Query(Schema)
	End Function
	
#Region "Instance Properties"

	''' <summary>
	''' The XmlAttribute names set how each property appears when the record is serialized as XML;
	''' the HasValue flags below are XmlIgnore, so XML carries only the plain values.
	''' </summary>
	<XmlAttribute("Pk_PreMatriculasDisciplinas12ano")> 
	Public Property Pk_PreMatriculasDisciplinas12ano() As Integer
        Get
            ' The primary key is not nullable, so it is read directly as Integer with no HasValue
            ' companion.
            Return GetColumnValue(Of Integer)(Columns.Pk_PreMatriculasDisciplinas12ano)
        End Get
        Set(value as Integer)
            SetColumnValue(Columns.Pk_PreMatriculasDisciplinas12ano, Value)       
        End Set
	End Property
      
    <XmlAttribute("Fk_RenovacaoMatricula")> 
	Public Property Fk_RenovacaoMatricula() As Integer
        Get
            ' A database NULL reaches this getter as a Nullable with no value; returning Nothing
            ' from an Integer property gives 0, so a NULL and a stored 0 both read as 0 and only
            ' Fk_RenovacaoMatriculaHasValue tells them apart.
            Dim foo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RenovacaoMatricula)
            If foo Is Nothing Then
			    Return Nothing
            Else
                Return foo
            End If
        End Get
        Set(value as Integer)
            ' The setter takes a plain Integer, so this property can never write NULL; clearing
            ' the column goes through the HasValue flag.
            SetColumnValue(Columns.Fk_RenovacaoMatricula, Value)       
        End Set
	End Property

	<XmlIgnore()> _  
	Public Property Fk_RenovacaoMatriculaHasValue() As Boolean
        Get
            ' True exactly when the stored column value is not NULL, whatever the number.
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RenovacaoMatricula) Is Nothing)
		End Get
		Set(value As Boolean)
            ' Setting False writes NULL into the column; this is the only way the properties here
            ' clear it.
            If Not value Then
              SetColumnValue(Columns.Fk_RenovacaoMatricula, Nothing)             
            ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RenovacaoMatricula) Is Nothing Then
                ' New Integer() is 0, so turning the flag on for an empty column stores 0.
                Dim newValue As Integer = New Integer()
                SetColumnValue(Columns.Fk_RenovacaoMatricula, newValue)
            End If
		End Set
    End Property
    
    <XmlAttribute("Fk_Disciplina")> 
	Public Property Fk_Disciplina() As Integer
        Get
            ' Same pattern as Fk_RenovacaoMatricula: NULL reads as 0.
            Dim foo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If foo Is Nothing Then
			    Return Nothing
            Else
                Return foo
            End If
        End Get
        Set(value as Integer)
            SetColumnValue(Columns.Fk_Disciplina, Value)       
        End Set
	End Property

	<XmlIgnore()> _  
	Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            ' Distinguishes a NULL FK_Disciplina from a stored 0.
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing)
		End Get
		Set(value As Boolean)
            If Not value Then
              SetColumnValue(Columns.Fk_Disciplina, Nothing)             
            ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing Then
                Dim newValue As Integer = New Integer()
                SetColumnValue(Columns.Fk_Disciplina, newValue)
            End If
		End Set
    End Property
    
    <XmlAttribute("Fk_GrupoOpcaoDisciplinar")> 
	Public Property Fk_GrupoOpcaoDisciplinar() As Integer
        Get
            ' NULL reads as 0; check the HasValue flag to tell it from a real 0.
            Dim foo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
            If foo Is Nothing Then
			    Return Nothing
            Else
                Return foo
            End If
        End Get
        Set(value as Integer)
            SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Value)       
        End Set
	End Property

	<XmlIgnore()> _  
	Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar) Is Nothing)
		End Get
		Set(value As Boolean)
            ' False writes NULL; True writes 0 only when the column is NULL.
            If Not value Then
              SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)             
            ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar) Is Nothing Then
                Dim newValue As Integer = New Integer()
                SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, newValue)
            End If
		End Set
    End Property
    
    <XmlAttribute("Fk_TipoDisciplina")> 
	Public Property Fk_TipoDisciplina() As Integer
        Get
            ' NULL reads as 0.
            Dim foo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
            If foo Is Nothing Then
			    Return Nothing
            Else
                Return foo
            End If
        End Get
        Set(value as Integer)
            SetColumnValue(Columns.Fk_TipoDisciplina, Value)       
        End Set
	End Property

	<XmlIgnore()> _  
	Public Property Fk_TipoDisciplinaHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina) Is Nothing)
		End Get
		Set(value As Boolean)
            ' Same rules as the other HasValue setters: False clears the column, True fills a NULL
            ' with 0 and leaves an existing value.
            If Not value Then
              SetColumnValue(Columns.Fk_TipoDisciplina, Nothing)             
            ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina) Is Nothing Then
                Dim newValue As Integer = New Integer()
                SetColumnValue(Columns.Fk_TipoDisciplina, newValue)
            End If
		End Set
    End Property
    
    <XmlAttribute("AnoEscolarMatriculaDisciplina")> 
	Public Property AnoEscolarMatriculaDisciplina() As Integer
        Get
            ' NULL reads as 0, like the key columns above.
            Dim foo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEscolarMatriculaDisciplina)
            If foo Is Nothing Then
			    Return Nothing
            Else
                Return foo
            End If
        End Get
        Set(value as Integer)
            SetColumnValue(Columns.AnoEscolarMatriculaDisciplina, Value)       
        End Set
	End Property

	<XmlIgnore()> _  
	Public Property AnoEscolarMatriculaDisciplinaHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEscolarMatriculaDisciplina) Is Nothing)
		End Get
		Set(value As Boolean)
            ' False clears to NULL; True on a NULL column stores 0.
            If Not value Then
              SetColumnValue(Columns.AnoEscolarMatriculaDisciplina, Nothing)             
            ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEscolarMatriculaDisciplina) Is Nothing Then
                Dim newValue As Integer = New Integer()
                SetColumnValue(Columns.AnoEscolarMatriculaDisciplina, newValue)
            End If
		End Set
    End Property
    
    <XmlAttribute("CreatedOn")> 
	Public Property CreatedOn() As DateTime
        Get
            ' Dates use the same nullable read, but a NULL comes back as 1 January 1900 instead of
            ' DateTime's default.
            Dim foo As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If foo Is Nothing Then
			    ' A NULL CreatedOn therefore reads as 1900-01-01, and a stored 1900-01-01 looks
			    ' the same; CreatedOnHasValue separates the two.
			    Return New DateTime(1900, 1, 1)
            Else
                Return foo
            End If
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.CreatedOn, Value)       
        End Set
	End Property

	<XmlIgnore()> _  
	Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
		End Get
		Set(value As Boolean)
            ' False writes NULL; True only fills a NULL column.
            If Not value Then
              SetColumnValue(Columns.CreatedOn, Nothing)             
            ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                ' Turning the flag on stores the same 1900-01-01 value that the getter returns for
                ' NULL, so reading before and after flipping the flag gives the same date.
                Dim newValue As DateTime = New DateTime(1900, 1, 1)
                SetColumnValue(Columns.CreatedOn, newValue)
            End If
		End Set
    End Property
    
    <XmlAttribute("CreatedBy")> 
	Public Property CreatedBy() As String
        Get
            ' Strings are reference types, so no HasValue companion exists; the value is returned
            ' as GetColumnValue gives it.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value as String)
            SetColumnValue(Columns.CreatedBy, Value)       
        End Set
	End Property
      
    <XmlAttribute("ModifiedOn")> 
	Public Property ModifiedOn() As DateTime
        Get
            ' NULL reads as 1900-01-01, as for CreatedOn.
            Dim foo As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If foo Is Nothing Then
			    Return New DateTime(1900, 1, 1)
            Else
                Return foo
            End If
        End Get
        Set(value as DateTime)
            SetColumnValue(Columns.ModifiedOn, Value)       
        End Set
	End Property

	<XmlIgnore()> _  
	Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
		End Get
		Set(value As Boolean)
            If Not value Then
              SetColumnValue(Columns.ModifiedOn, Nothing)             
            ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                ' Turning ModifiedOnHasValue on for a NULL column stores 1900-01-01.
                Dim newValue As DateTime = New DateTime(1900, 1, 1)
                SetColumnValue(Columns.ModifiedOn, newValue)
            End If
		End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> 
	Public Property ModifiedBy() As String
        Get
            ' Read straight through, with no substitute value for NULL.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value as String)
            SetColumnValue(Columns.ModifiedBy, Value)       
        End Set
	End Property
      

#End Region

    
#Region "Shared CRUD"
    
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varFk_RenovacaoMatricula As Integer,varFk_Disciplina As Integer,varFk_GrupoOpcaoDisciplinar As Integer,varFk_TipoDisciplina As Integer,varAnoEscolarMatriculaDisciplina As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
    	' The parameterless constructor applies defaults and marks the object new, so the Save
    	' below inserts; every column assigned next overwrites its default.
    	Dim item As New PreMatriculasDisciplinas12ano()
		
		 ' The key columns and the year are passed as Integer, so this method never writes NULL
		 ' into them; a caller passing 0 stores 0.
		 item.Fk_RenovacaoMatricula = varFk_RenovacaoMatricula	 
		 item.Fk_Disciplina = varFk_Disciplina	 
		 item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar	 
		 item.Fk_TipoDisciplina = varFk_TipoDisciplina	 
		 item.AnoEscolarMatriculaDisciplina = varAnoEscolarMatriculaDisciplina	 
		 ' A 1900-01-01 date passed here is stored as that date, not as NULL.
		 item.CreatedOn = varCreatedOn	 
		 item.CreatedBy = varCreatedBy	 
		 item.ModifiedOn = varModifiedOn	 
		 item.ModifiedBy = varModifiedBy	 
    
    	' In a web request the name comes from the request's user; elsewhere, such as a service or
    	' test run, from the thread's principal.
    	if(HttpContext.Current IsNot Nothing)
    	    ' The user name is handed to Save along with the record.
    	    item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_PreMatriculasDisciplinas12ano As Integer,varFk_RenovacaoMatricula As Integer,varFk_Disciplina As Integer,varFk_GrupoOpcaoDisciplinar As Integer,varFk_TipoDisciplina As Integer,varAnoEscolarMatriculaDisciplina As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        ' The object is built fresh rather than loaded, so nothing is read from the database
        ' before saving.
        Dim item As New PreMatriculasDisciplinas12ano()
		
			 ' The primary key chooses which row is written; every other column is overwritten
			 ' with the arguments, including the Created columns.
			 item.Pk_PreMatriculasDisciplinas12ano = varPk_PreMatriculasDisciplinas12ano		 
			 ' As with Insert, all integer columns are written as plain values, so a previously
			 ' NULL column becomes 0 if 0 is passed.
			 item.Fk_RenovacaoMatricula = varFk_RenovacaoMatricula		 
			 item.Fk_Disciplina = varFk_Disciplina		 
			 item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar		 
			 item.Fk_TipoDisciplina = varFk_TipoDisciplina		 
			 item.AnoEscolarMatriculaDisciplina = varAnoEscolarMatriculaDisciplina		 
			 item.CreatedOn = varCreatedOn		 
			 item.CreatedBy = varCreatedBy		 
			 item.ModifiedOn = varModifiedOn		 
			 item.ModifiedBy = varModifiedBy		 
        ' Setting IsNew to False after filling the columns makes Save treat the object as an
        ' existing row and update it instead of inserting one.
        item.IsNew = False
	    
	    ' Same user-name choice as in Insert.
	    If(HttpContext.Current IsNot Nothing)
    	    item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Each accessor below returns a column by its position, which only holds while the Add calls
	''' in GetTableSchema keep their order.
	''' </summary>
	Public Shared ReadOnly Property Pk_PreMatriculasDisciplinas12anoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the primary key column.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_RenovacaoMatriculaColumn() As TableSchema.TableColumn
        Get
            ' Index 1, FK_RenovacaoMatricula.
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            ' Index 2, FK_Disciplina.
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
        Get
            ' Index 3, FK_GrupoOpcaoDisciplinar.
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
        Get
            ' Index 4, FK_TipoDisciplina.
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoEscolarMatriculaDisciplinaColumn() As TableSchema.TableColumn
        Get
            ' Index 5, AnoEscolarMatriculaDisciplina.
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 6, CreatedOn.
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            ' Index 7, CreatedBy.
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 8, ModifiedOn.
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is the last column; adding a column after it in GetTableSchema needs a new
            ' accessor with index 10.
            Return Schema.Columns(9)
        End Get
    End Property
    
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names that the properties pass to GetColumnValue and
	''' SetColumnValue; each string must match a ColumnName set in GetTableSchema exactly.
	''' </summary>
	Public Structure Columns
		
		 ''' <summary>
		 ''' Visual Basic requires a structure to declare at least one instance member, which this
		 ''' field provides.
		 ''' </summary>
		 Dim x As Integer

		''' <summary>
		''' The property name differs in case from the database name; the string, not the property
		''' name, is what GetColumnValue and SetColumnValue match.
		''' </summary>
		Public Shared Pk_PreMatriculasDisciplinas12ano As String = "PK_PreMatriculasDisciplinas12ano"
		Public Shared Fk_RenovacaoMatricula As String = "FK_RenovacaoMatricula"
		Public Shared Fk_Disciplina As String = "FK_Disciplina"
		Public Shared Fk_GrupoOpcaoDisciplinar As String = "FK_GrupoOpcaoDisciplinar"
		Public Shared Fk_TipoDisciplina As String = "FK_TipoDisciplina"
		Public Shared AnoEscolarMatriculaDisciplina As String = "AnoEscolarMatriculaDisciplina"
		''' <summary>
		''' The audit column names follow the same rule: they must equal the names given in
		''' GetTableSchema.
		''' </summary>
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"

	End Structure
	
#End Region   
End Class
End Namespace
