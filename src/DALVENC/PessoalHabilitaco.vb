' Maps rows of the dbo PessoalHabilitacoes table, reached through the SubSonicProviderVencimentosP
' provider, to objects built on SubSonic's ActiveRecord base class. A single shared table schema
' is built on first use and registered with the provider. The constructors, the Schema property,
' CreateQuery and the positional column accessors all read from that one definition. Typed
' properties read and write values through the base class, turning NULL integers into 0 and NULL
' dates into a fixed placeholder, and HasValue companions expose or set the NULL state. The shared
' Insert and Update methods fill a fresh instance from their parameters and save it under the
' current web or thread user name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC
'''<summary>
''' ActiveRecord class that wraps the PessoalHabilitacoes table.
'''</summary>
<Serializable()> _
Public Partial Class PessoalHabilitaco
    Inherits ActiveRecord(Of PessoalHabilitaco)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates a blank record meant for insertion. The schema must exist before SetDefaults and
    ''' MarkNew run, because both work against the column list that SetSQLProps builds.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
     
     
    ''' <summary>
    ''' Gives the caller a choice the parameterless constructor lacks. With True, ForceDefaults
    ''' applies the database column defaults. With False, neither ForceDefaults nor SetDefaults
    ''' runs, so the column values start as the base class leaves them. The record is marked new in
    ''' both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub
    ''' <summary>
    ''' Wraps the base SetDefaults call, so the three constructors that apply defaults use one
    ''' shared path.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub
    ''' <summary>
    ''' Loads an existing row through the primary key, which the schema below defines as
    ''' Pk_PessoalHabilitacoes and not the ID column. Defaults are applied first, so the loaded
    ''' values replace them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    ''' <summary>
    ''' Loads a row by matching one column. Names from the Columns structure keep columnName
    ''' consistent with the schema, for example LoadByParam(Columns.Fk_Pessoal, 42).
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Runs at the start of every constructor and from the Schema getter. It delegates to
    ''' GetTableSchema, which builds the shared definition only once.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
      ''' <summary>
      ''' Gives shared callers such as CreateQuery and the Column accessors a schema even when no
      ''' instance has been created yet. It builds the schema on demand.
      ''' </summary>
      Public Shared ReadOnly Property Schema() as TableSchema.Table
      Get
        ' BaseSchema stays Nothing until GetTableSchema finishes, so the first read from any
        ' shared member triggers the build.
        If BaseSchema Is Nothing Then
          SetSQLProps
        End If
        Return BaseSchema
      End Get
      End Property
      ''' <summary>
      ''' Declares all 17 columns in a fixed order, then publishes the result to BaseSchema and to
      ''' the provider. The order of the Add calls matters: the Column properties at the end of the
      ''' class look columns up by index into this list.
      ''' </summary>
      Private Shared Sub GetTableSchema()
           ' Prevents a second build and a second registration with the provider once the schema
           ' has been initialized.
           If Not IsSchemaInitialized Then
              'Schema declaration
              Dim schema As TableSchema.Table = New TableSchema.Table("PessoalHabilitacoes", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
              ' Starts with an empty collection, so the Add calls below fully determine both the
              ' columns and their positions.
              schema.Columns = New TableSchema.TableColumnCollection()
              ' Qualifies the table as dbo.PessoalHabilitacoes when SQL is generated against the
              ' provider.
              schema.SchemaName = "dbo"
              'columns
              
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' ID is an ordinary nullable integer column with no key or identity flags. The
                ' record's key is Pk_PessoalHabilitacoes, declared further down.
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = false
                colvarId.IsNullable = true
                colvarId.IsPrimaryKey = false
                colvarId.IsForeignKey = false
                colvarId.IsReadOnly = false
                
                ' ID is the first column added, so it is index 0, the position IdColumn returns.
                schema.Columns.Add(colvarId)
                
                Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 1 in the collection.
                colvarFk_Pessoal.ColumnName = "Fk_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = false
                colvarFk_Pessoal.IsNullable = true
                colvarFk_Pessoal.IsPrimaryKey = false
                ' The column is not flagged as a foreign key, so the schema carries no relation
                ' metadata for it. It is treated as a plain nullable integer.
                colvarFk_Pessoal.IsForeignKey = false
                colvarFk_Pessoal.IsReadOnly = false
                
                schema.Columns.Add(colvarFk_Pessoal)
                
                Dim colvarHabilitacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarHabilitacao.ColumnName = "Habilitacao"
                colvarHabilitacao.DataType = DbType.Int32
                colvarHabilitacao.MaxLength = 0
                colvarHabilitacao.AutoIncrement = false
                colvarHabilitacao.IsNullable = true
                colvarHabilitacao.IsPrimaryKey = false
                colvarHabilitacao.IsForeignKey = false
                colvarHabilitacao.IsReadOnly = false
                
                schema.Columns.Add(colvarHabilitacao)
                
                Dim colvarTipoEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipoEnsino.ColumnName = "TipoEnsino"
                colvarTipoEnsino.DataType = DbType.Int32
                colvarTipoEnsino.MaxLength = 0
                colvarTipoEnsino.AutoIncrement = false
                colvarTipoEnsino.IsNullable = true
                colvarTipoEnsino.IsPrimaryKey = false
                colvarTipoEnsino.IsForeignKey = false
                colvarTipoEnsino.IsReadOnly = false
                
                schema.Columns.Add(colvarTipoEnsino)
                
                Dim colvarInstituicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarInstituicao.ColumnName = "Instituicao"
                colvarInstituicao.DataType = DbType.Int32
                colvarInstituicao.MaxLength = 0
                colvarInstituicao.AutoIncrement = false
                colvarInstituicao.IsNullable = true
                colvarInstituicao.IsPrimaryKey = false
                colvarInstituicao.IsForeignKey = false
                colvarInstituicao.IsReadOnly = false
                
                schema.Columns.Add(colvarInstituicao)
                
                Dim colvarInstituicaoOutra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarInstituicaoOutra.ColumnName = "InstituicaoOutra"
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
                ' characters. CursoOutro and Classificacao use the same settings.
                colvarInstituicaoOutra.DataType = DbType.AnsiString
                colvarInstituicaoOutra.MaxLength = 255
                colvarInstituicaoOutra.AutoIncrement = false
                colvarInstituicaoOutra.IsNullable = true
                colvarInstituicaoOutra.IsPrimaryKey = false
                colvarInstituicaoOutra.IsForeignKey = false
                colvarInstituicaoOutra.IsReadOnly = false
                
                schema.Columns.Add(colvarInstituicaoOutra)
                
                Dim colvarCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCurso.ColumnName = "Curso"
                colvarCurso.DataType = DbType.Int32
                colvarCurso.MaxLength = 0
                colvarCurso.AutoIncrement = false
                colvarCurso.IsNullable = true
                colvarCurso.IsPrimaryKey = false
                colvarCurso.IsForeignKey = false
                colvarCurso.IsReadOnly = false
                
                schema.Columns.Add(colvarCurso)
                
                Dim colvarCursoOutro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCursoOutro.ColumnName = "CursoOutro"
                colvarCursoOutro.DataType = DbType.AnsiString
                colvarCursoOutro.MaxLength = 255
                colvarCursoOutro.AutoIncrement = false
                colvarCursoOutro.IsNullable = true
                colvarCursoOutro.IsPrimaryKey = false
                colvarCursoOutro.IsForeignKey = false
                colvarCursoOutro.IsReadOnly = false
                
                schema.Columns.Add(colvarCursoOutro)
                
                Dim colvarClassificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarClassificacao.ColumnName = "Classificacao"
                colvarClassificacao.DataType = DbType.AnsiString
                colvarClassificacao.MaxLength = 255
                colvarClassificacao.AutoIncrement = false
                colvarClassificacao.IsNullable = true
                colvarClassificacao.IsPrimaryKey = false
                colvarClassificacao.IsForeignKey = false
                colvarClassificacao.IsReadOnly = false
                
                schema.Columns.Add(colvarClassificacao)
                
                Dim colvarDataConclusao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataConclusao.ColumnName = "DataConclusao"
                ' DataConclusao is nullable. The DataConclusaoHasValue property is the only way to
                ' tell a stored NULL from the placeholder date the getter returns.
                colvarDataConclusao.DataType = DbType.DateTime
                colvarDataConclusao.MaxLength = 0
                colvarDataConclusao.AutoIncrement = false
                colvarDataConclusao.IsNullable = true
                colvarDataConclusao.IsPrimaryKey = false
                colvarDataConclusao.IsForeignKey = false
                colvarDataConclusao.IsReadOnly = false
                
                schema.Columns.Add(colvarDataConclusao)
                
                Dim colvarPk_PessoalHabilitacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 10, the only column declared as the primary key. LoadByKey and updates
                ' identify the row through it.
                colvarPk_PessoalHabilitacoes.ColumnName = "Pk_PessoalHabilitacoes"
                colvarPk_PessoalHabilitacoes.DataType = DbType.Int32
                colvarPk_PessoalHabilitacoes.MaxLength = 0
                ' AutoIncrement means the database assigns the value. Insert therefore never sets
                ' it, while Update must supply it to target an existing row.
                colvarPk_PessoalHabilitacoes.AutoIncrement = true
                ' The only column that is not nullable, which is why its property reads a plain
                ' Integer with no fallback value.
                colvarPk_PessoalHabilitacoes.IsNullable = false
                colvarPk_PessoalHabilitacoes.IsPrimaryKey = true
                colvarPk_PessoalHabilitacoes.IsForeignKey = false
                colvarPk_PessoalHabilitacoes.IsReadOnly = false
                
                schema.Columns.Add(colvarPk_PessoalHabilitacoes)
                
                ' CreatedOn through DeletedBy (indexes 11 to 16) are audit columns. They are
                ' nullable and need no value for a row to be stored.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' The user-name audit columns allow 100 characters, shorter than the 255 used by
                ' the free-text columns.
                colvarCreatedBy.MaxLength = 100
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 100
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                
                schema.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = false
                colvarDeletedOn.IsNullable = true
                colvarDeletedOn.IsPrimaryKey = false
                colvarDeletedOn.IsForeignKey = false
                colvarDeletedOn.IsReadOnly = false
                
                schema.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = false
                colvarDeletedBy.IsNullable = true
                colvarDeletedBy.IsPrimaryKey = false
                colvarDeletedBy.IsForeignKey = false
                colvarDeletedBy.IsReadOnly = false
                
                schema.Columns.Add(colvarDeletedBy)
                
                ' BaseSchema is assigned only after every column has been added, so a reader that
                ' finds it non-Nothing never sees a partial column list.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("PessoalHabilitacoes",schema)
            End If
      End Sub
#End Region    
    
#Region "Query Accessor"
	''' <summary>
	''' Builds a SubSonic Query over this table. Reading Schema first guarantees the table
	''' definition exists, even if no instance has been constructed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
    
#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names as shared strings. Property accessors, LoadByParam callers
	''' and queries then use one spelling, which must match the ColumnName values set in
	''' GetTableSchema.
	''' </summary>
	Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires every Structure to declare at least one instance member, so this
        ''' field lets the structure compile even though only the shared names are used.
        ''' </summary>
        Dim X As Integer
		''' <summary>
		''' The property name is Id, but the database column name is the upper-case "ID".
		''' </summary>
		Public Shared Id As String = "ID"
		Public Shared Fk_Pessoal As String = "Fk_Pessoal"
		Public Shared Habilitacao As String = "Habilitacao"
		Public Shared TipoEnsino As String = "TipoEnsino"
		Public Shared Instituicao As String = "Instituicao"
		Public Shared InstituicaoOutra As String = "InstituicaoOutra"
		Public Shared Curso As String = "Curso"
		Public Shared CursoOutro As String = "CursoOutro"
		Public Shared Classificacao As String = "Classificacao"
		Public Shared DataConclusao As String = "DataConclusao"
		Public Shared Pk_PessoalHabilitacoes As String = "Pk_PessoalHabilitacoes"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared DeletedOn As String = "DeletedOn"
		Public Shared DeletedBy As String = "DeletedBy"
	End Structure
#End Region
#Region "Properties"
	''' <summary>
	''' Reads the column as a nullable integer and returns 0 when it is NULL. A NULL ID and an ID of
	''' 0 look the same through this property, and only IdHasValue tells them apart.
	''' </summary>
	<XmlAttribute("Id")> _
	Public Property Id() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id)
            If Not result.HasValue Then Return 0
            Return result.Value
        End Get
        Set(ByVal value As Integer)
            ' Always stores a concrete integer. Setting NULL goes through IdHasValue instead.
            SetColumnValue(Columns.Id, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Exposes and controls the NULL state that the Id property hides. It is excluded from XML, so
    ''' a serialized record shows NULL as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IdHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Id).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that turning HasValue on does not overwrite a
            ' value that already exists.
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id)
            ' False writes Nothing, which becomes a database NULL, whatever the previous value
            ' was.
            If Not value Then
                SetColumnValue(Columns.Id, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Id, 0)
            End If
        End Set
    End Property
	''' <summary>
	''' Follows the same pattern as Id: NULL reads as 0 and Fk_PessoalHasValue reports or sets NULL.
	''' Code that follows the link to another record should check HasValue rather than compare with
	''' 0.
	''' </summary>
	<XmlAttribute("Fk_Pessoal")> _
	Public Property Fk_Pessoal() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not result.HasValue Then Return 0
            Return result.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property
	''' <summary>
	''' Uses the same NULL-to-0 mapping as Id. A stored NULL returns 0, and HabilitacaoHasValue
	''' returns False.
	''' </summary>
	<XmlAttribute("Habilitacao")> _
	Public Property Habilitacao() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Habilitacao)
            If Not result.HasValue Then Return 0
            Return result.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Habilitacao, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property HabilitacaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Habilitacao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Habilitacao)
            If Not value Then
                SetColumnValue(Columns.Habilitacao, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Habilitacao, 0)
            End If
        End Set
    End Property
	''' <summary>
	''' A NULL TipoEnsino reads as 0. Setting TipoEnsinoHasValue to True on a NULL column stores 0.
	''' </summary>
	<XmlAttribute("TipoEnsino")> _
	Public Property TipoEnsino() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEnsino)
            If Not result.HasValue Then Return 0
            Return result.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoEnsino, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TipoEnsinoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEnsino).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEnsino)
            If Not value Then
                SetColumnValue(Columns.TipoEnsino, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.TipoEnsino, 0)
            End If
        End Set
    End Property
	''' <summary>
	''' Follows the same nullable integer pattern. When Instituicao is NULL, the getter returns 0
	''' and the text column InstituicaoOutra has its own independent value.
	''' </summary>
	<XmlAttribute("Instituicao")> _
	Public Property Instituicao() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Instituicao)
            If Not result.HasValue Then Return 0
            Return result.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Instituicao, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property InstituicaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Instituicao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Instituicao)
            If Not value Then
                SetColumnValue(Columns.Instituicao, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Instituicao, 0)
            End If
        End Set
    End Property
	''' <summary>
	''' String columns need no HasValue companion: the getter returns whatever GetColumnValue gives,
	''' which can be Nothing for a NULL column. Callers should not assume an empty string.
	''' </summary>
	<XmlAttribute("InstituicaoOutra")> _
	Public Property InstituicaoOutra() As String
        Get
            Return GetColumnValue(Of String)(Columns.InstituicaoOutra)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.InstituicaoOutra, value)
        End Set
    End Property
	''' <summary>
	''' Curso follows the nullable integer pattern. For example, a NULL Curso reads as 0,
	''' CursoHasValue is False, and setting CursoHasValue to True stores 0.
	''' </summary>
	<XmlAttribute("Curso")> _
	Public Property Curso() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Curso)
            If Not result.HasValue Then Return 0
            Return result.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Curso, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CursoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Curso).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Curso)
            If Not value Then
                SetColumnValue(Columns.Curso, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Curso, 0)
            End If
        End Set
    End Property
	<XmlAttribute("CursoOutro")> _
	Public Property CursoOutro() As String
        Get
            Return GetColumnValue(Of String)(Columns.CursoOutro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CursoOutro, value)
        End Set
    End Property
	''' <summary>
	''' Classificacao is stored as text up to 255 characters, not as a number, so any ordering or
	''' arithmetic on it is left to the caller.
	''' </summary>
	<XmlAttribute("Classificacao")> _
	Public Property Classificacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Classificacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Classificacao, value)
        End Set
    End Property
	''' <summary>
	''' Returns a fixed placeholder DateTime when the column is NULL. A stored placeholder value and
	''' a NULL therefore read the same, and DataConclusaoHasValue separates them.
	''' </summary>
	<XmlAttribute("DataConclusao")> _
	Public Property DataConclusao() As DateTime
        Get
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
            ' The placeholder is built fresh on each read. Comparing it with another DateTime
            ' built the same way gives equality, which callers can use to detect the fallback.
            If Not result.HasValue Then Return New DateTime(1900, 1, 1)
            Return result.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataConclusao, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataConclusaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
            If Not value Then
                SetColumnValue(Columns.DataConclusao, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' Turning HasValue on for a NULL date stores the same placeholder the getter uses
                ' as its fallback, so reading it back gives the same value as before, with
                ' HasValue now True.
                SetColumnValue(Columns.DataConclusao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
	''' <summary>
	''' The key is read as a plain Integer with no Nullable fallback, matching the non-nullable
	''' declaration in the schema.
	''' </summary>
	<XmlAttribute("Pk_PessoalHabilitacoes")> _
	Public Property Pk_PessoalHabilitacoes() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalHabilitacoes)
        End Get
        Set(ByVal value As Integer)
            ' Assigning the key on an existing record changes which row a later update targets.
            ' Update relies on this to reach the row it means.
            SetColumnValue(Columns.Pk_PessoalHabilitacoes, value)
        End Set
    End Property
	''' <summary>
	''' CreatedOn follows the same nullable date pattern: NULL reads as the placeholder, and
	''' CreatedOnHasValue reports or sets the NULL state.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
        Get
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then Return New DateTime(1900, 1, 1)
            Return result.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
	''' <summary>
	''' Returns the stored user name, or Nothing if the column is NULL. Insert and Update assign it
	''' directly from their parameters.
	''' </summary>
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
	''' <summary>
	''' ModifiedOn uses the same fallback as the other dates, so an unmodified row whose column is
	''' NULL shows the placeholder.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
        Get
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then Return New DateTime(1900, 1, 1)
            Return result.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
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
	''' <summary>
	''' DeletedOn is an ordinary nullable date here, and nothing in this class filters rows on it.
	''' DeletedOnHasValue tells whether a deletion time was recorded.
	''' </summary>
	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn() As DateTime
        Get
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not result.HasValue Then Return New DateTime(1900, 1, 1)
            Return result.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
	''' <summary>
	''' The last mapped property. It is index 16 in the schema, the position DeletedByColumn
	''' returns.
	''' </summary>
	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
#End Region


    
    ''' <summary>
    ''' Creates and saves a new row in one call. The primary key is not a parameter, since the
    ''' database generates it. Because every value goes through a non-nullable setter, integer
    ''' columns receive the given number and never NULL.
    ''' </summary>
    Public Shared Sub Insert( ByVal varId As Integer, ByVal varFk_Pessoal As Integer, ByVal varHabilitacao As Integer, ByVal varTipoEnsino As Integer, ByVal varInstituicao As Integer, ByVal varInstituicaoOutra As String, ByVal varCurso As Integer, ByVal varCursoOutro As String, ByVal varClassificacao As String, ByVal varDataConclusao As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
    ' The parameterless constructor builds the schema, applies defaults and marks the instance
    ' new, so Save below inserts a row.
    Dim item As New PessoalHabilitaco()
    
        item.Id = varId
        
        item.Fk_Pessoal = varFk_Pessoal
        
        item.Habilitacao = varHabilitacao
        
        item.TipoEnsino = varTipoEnsino
        
        item.Instituicao = varInstituicao
        
        item.InstituicaoOutra = varInstituicaoOutra
        
        item.Curso = varCurso
        
        item.CursoOutro = varCursoOutro
        
        item.Classificacao = varClassificacao
        
        ' A date parameter cannot be Nothing, so every date column, including DeletedOn, receives
        ' a concrete value. Nothing in this method can store NULL for a date.
        item.DataConclusao = varDataConclusao
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
	    ' Inside an ASP.NET request, the user name comes from the request's authenticated
	    ' identity. Outside one, HttpContext.Current is Nothing and the thread principal is used
	    ' instead.
	    If System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
		    ' Outside a web request, the name comes from the principal attached to the current
		    ' thread, and that name is what Save records as the acting user.
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If	
    End Sub
    
    
    ''' <summary>
    ''' Overwrites an existing row without loading it first. The row is chosen by
    ''' varPk_PessoalHabilitacoes, and every other column takes the corresponding parameter value.
    ''' </summary>
    Public Shared Sub Update( ByVal varId As Integer, ByVal varFk_Pessoal As Integer, ByVal varHabilitacao As Integer, ByVal varTipoEnsino As Integer, ByVal varInstituicao As Integer, ByVal varInstituicaoOutra As String, ByVal varCurso As Integer, ByVal varCursoOutro As String, ByVal varClassificacao As String, ByVal varDataConclusao As DateTime, ByVal varPk_PessoalHabilitacoes As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' A new instance is used instead of one loaded from the database, so no values are read
        ' back. Only the parameters below reach the row.
        Dim item As New PessoalHabilitaco()
        
            item.Id = varId
        
            item.Fk_Pessoal = varFk_Pessoal
        
            item.Habilitacao = varHabilitacao
        
            item.TipoEnsino = varTipoEnsino
        
            item.Instituicao = varInstituicao
        
            item.InstituicaoOutra = varInstituicaoOutra
        
            item.Curso = varCurso
        
            item.CursoOutro = varCursoOutro
        
            item.Classificacao = varClassificacao
        
            item.DataConclusao = varDataConclusao
        
            ' This is the value that identifies which row is updated. A key that matches no row
            ' leaves the table unchanged.
            item.Pk_PessoalHabilitacoes = varPk_PessoalHabilitacoes
        
            item.CreatedOn = varCreatedOn
        
            item.CreatedBy = varCreatedBy
        
            item.ModifiedOn = varModifiedOn
        
            item.ModifiedBy = varModifiedBy
        
            item.DeletedOn = varDeletedOn
        
            item.DeletedBy = varDeletedBy
        
        ' Clearing IsNew is what makes Save update the existing row instead of inserting. Without
        ' this line, the constructor's MarkNew would send an insert.
        item.IsNew = false
        
	    ' Picks the acting user exactly as Insert does: the request identity when a web context
	    ' exists, otherwise the thread principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If	
    End Sub
    
#Region "Shared Column Schema"
	''' <summary>
	''' Returns the column by position, not by name. It stays correct only while ID remains the
	''' first column added in GetTableSchema.
	''' </summary>
	Public Shared ReadOnly Property IdColumn() as TableSchema.TableColumn
	Get
	    ' Reading Schema builds the table definition if needed, so this works before any instance
	    ' exists.
	    Return Schema.Columns(0)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property Fk_PessoalColumn() as TableSchema.TableColumn
	Get
	    ' Index 1 matches the order of the Add calls. Inserting or moving a column declaration
	    ' shifts this and every later index.
	    Return Schema.Columns(1)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property HabilitacaoColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(2)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property TipoEnsinoColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(3)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property InstituicaoColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(4)
	End Get
	End Property
	
	
	''' <summary>
	''' InstituicaoOutra is the sixth column added, so its zero-based index is 5.
	''' </summary>
	Public Shared ReadOnly Property InstituicaoOutraColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(5)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property CursoColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(6)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property CursoOutroColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(7)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property ClassificacaoColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(8)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property DataConclusaoColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(9)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property Pk_PessoalHabilitacoesColumn() as TableSchema.TableColumn
	Get
	    ' The key column is the eleventh added, so its zero-based index is 10, sitting between the
	    ' data columns and the audit columns.
	    Return Schema.Columns(10)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property CreatedOnColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(11)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property CreatedByColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(12)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property ModifiedOnColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(13)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property ModifiedByColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(14)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property DeletedOnColumn() as TableSchema.TableColumn
	Get
	    Return Schema.Columns(15)
	End Get
	End Property
	
	
	Public Shared ReadOnly Property DeletedByColumn() as TableSchema.TableColumn
	Get
	    ' DeletedBy is the seventeenth and last column added, so index 16 is the highest valid
	    ' position in the collection.
	    Return Schema.Columns(16)
	End Get
	End Property
	
	
#End Region	
End Class
End Namespace
