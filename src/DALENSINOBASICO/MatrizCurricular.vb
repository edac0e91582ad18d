' Maps rows of the C_MatrizCurricular table (schema dbo, provider SubSonicProviderEnsinoBasico)
' onto a SubSonic ActiveRecord object. Each constructor first makes sure the shared table schema
' exists. It then either applies defaults and marks the record new, or loads an existing row by
' key or by one column value. Typed properties read and write values through the column names in
' the Columns structure, replacing database NULLs with fixed fallback values, while paired
' HasValue properties expose and control the NULL state. The static Insert and Update routines
' copy a full set of values into a fresh instance and save it under the current user's name. The
' typed column accessors fetch schema columns by position, so their indexes depend on the order in
' which GetTableSchema adds the columns.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Xml
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' ActiveRecord class which wraps the C_MatrizCurricular table.
''' </summary>
<Serializable()> _
Public Class MatrizCurricular
    Inherits ActiveRecord(Of MatrizCurricular)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an empty record: the schema is ensured, code-level defaults are applied through
    ''' InitSetDefaults, and the instance is marked new so it is handled as an unsaved row.
    ''' </summary>
    Public Sub New()
    
        ' Must run before the defaults and before any load, since both work against the table
        ' schema that this call builds on first use.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
        
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls InitSetDefaults. Passing True
    ''' applies defaults through ForceDefaults instead; passing False leaves the columns without any
    ''' default before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
    
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
        
    End Sub
    
    ''' <summary>
    ''' Shared by the parameterless, key and column-value constructors, so all three apply the same
    ''' default step before any data is loaded over it.
    ''' </summary>
    Private Sub InitSetDefaults()
        
        SetDefaults
         
    End Sub
    
    ''' <summary>
    ''' Loads an existing row whose primary key equals keyID. Defaults are applied first and the
    ''' loaded values are set afterwards, so the load has the final say for the columns it fills.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
    
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)  
        
    End Sub
     
    ''' <summary>
    ''' Loads a row by matching one column against columnValue. columnName should be one of the
    ''' strings in the Columns structure, for example Columns.Ordem, because those strings carry the
    ''' schema's exact column names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
        
    End Sub
    
    #End Region
    
    #Region "Schema and Query Accessor"
    
        
    ''' <summary>
    ''' Protected and shared so that every constructor and the Schema property go through one entry
    ''' point that guarantees the table schema exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
    
        GetTableSchema()
        
    End Sub
    
    ''' <summary>
    ''' Lazy accessor: while BaseSchema is still unassigned, the first call builds the schema, which
    ''' sets BaseSchema. CreateQuery and the typed column properties rely on this to get a usable
    ''' schema without an instance being created first.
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
    ''' Builds the table description once, guarded by IsSchemaInitialized. Each column records its
    ''' database name, DbType, length, nullability and key flags. The order of the Add calls fixes
    ''' the positions used by the typed column properties, so inserting a column in the middle would
    ''' shift every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
    
        If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("C_MatrizCurricular", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        ' Starts from an empty collection that the Add calls below fill in declaration order.
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns
        
        Dim colvarPkMatrizCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        ' Uses the database spelling PK_MatrizCurricular, which differs in case from the property
        ' name Pk_MatrizCurricular; the Columns structure keeps the database spelling.
        colvarPkMatrizCurricular.ColumnName = "PK_MatrizCurricular"
        colvarPkMatrizCurricular.DataType = DbType.Int32
        ' Length is 0 for every numeric, date and boolean column in this table; only the
        ' AnsiString columns carry a real limit.
        colvarPkMatrizCurricular.MaxLength = 0
        ' Marked as generated by the database, which fits Insert taking no key parameter while
        ' Update requires one to identify the row.
        colvarPkMatrizCurricular.AutoIncrement = True
        colvarPkMatrizCurricular.IsNullable = False
        colvarPkMatrizCurricular.IsPrimaryKey = True
        colvarPkMatrizCurricular.IsForeignKey = False
        colvarPkMatrizCurricular.IsReadOnly = False        
        schema.Columns.Add(colvarPkMatrizCurricular)
        
        Dim colvarFkCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        ' Although the name starts with FK, this column is not flagged as a foreign key here. It
        ' is also nullable, so a row may have no course.
        colvarFkCurso.ColumnName = "FK_Curso"
        colvarFkCurso.DataType = DbType.Int32
        colvarFkCurso.MaxLength = 0
        colvarFkCurso.AutoIncrement = False
        colvarFkCurso.IsNullable = True
        colvarFkCurso.IsPrimaryKey = False
        colvarFkCurso.IsForeignKey = False
        colvarFkCurso.IsReadOnly = False        
        schema.Columns.Add(colvarFkCurso)
        
        ' Nullable integer; the Ordem property turns NULL into 0, so code that sorts by it cannot
        ' tell an unset position from position 0.
        Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarOrdem.ColumnName = "Ordem"
        colvarOrdem.DataType = DbType.Int32
        colvarOrdem.MaxLength = 0
        colvarOrdem.AutoIncrement = False
        colvarOrdem.IsNullable = True
        colvarOrdem.IsPrimaryKey = False
        colvarOrdem.IsForeignKey = False
        colvarOrdem.IsReadOnly = False        
        schema.Columns.Add(colvarOrdem)
        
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
        
        Dim colvarCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCategoria.ColumnName = "Categoria"
        ' AnsiString with a 255-character limit; SubCategoria uses the same settings, while
        ' CreatedBy and ModifiedBy allow 50.
        colvarCategoria.DataType = DbType.AnsiString
        colvarCategoria.MaxLength = 255
        colvarCategoria.AutoIncrement = False
        colvarCategoria.IsNullable = True
        colvarCategoria.IsPrimaryKey = False
        colvarCategoria.IsForeignKey = False
        colvarCategoria.IsReadOnly = False        
        schema.Columns.Add(colvarCategoria)
        
        Dim colvarSubCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarSubCategoria.ColumnName = "SubCategoria"
        colvarSubCategoria.DataType = DbType.AnsiString
        colvarSubCategoria.MaxLength = 255
        colvarSubCategoria.AutoIncrement = False
        colvarSubCategoria.IsNullable = True
        colvarSubCategoria.IsPrimaryKey = False
        colvarSubCategoria.IsForeignKey = False
        colvarSubCategoria.IsReadOnly = False        
        schema.Columns.Add(colvarSubCategoria)
        
        ' The audit columns are all nullable, so a row may lack them. The DateTime properties then
        ' report 1 January 1900 rather than failing.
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
        
        Dim colvarCargaHorariaTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCargaHorariaTotal.ColumnName = "CargaHorariaTotal"
        colvarCargaHorariaTotal.DataType = DbType.Int32
        colvarCargaHorariaTotal.MaxLength = 0
        colvarCargaHorariaTotal.AutoIncrement = False
        ' One of only two non-nullable data columns besides the key. The DefaultSetting on the
        ' next lines records the database default expression with the column.
        colvarCargaHorariaTotal.IsNullable = False
        colvarCargaHorariaTotal.IsPrimaryKey = False
        colvarCargaHorariaTotal.IsForeignKey = False
        colvarCargaHorariaTotal.IsReadOnly = False
        colvarCargaHorariaTotal.DefaultSetting = "((0))"        
        schema.Columns.Add(colvarCargaHorariaTotal)
        
        Dim colvarMostraDisciplinaNaPauta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarMostraDisciplinaNaPauta.ColumnName = "MostraDisciplinaNaPauta"
        colvarMostraDisciplinaNaPauta.DataType = DbType.Boolean
        colvarMostraDisciplinaNaPauta.MaxLength = 0
        colvarMostraDisciplinaNaPauta.AutoIncrement = False
        colvarMostraDisciplinaNaPauta.IsNullable = True
        colvarMostraDisciplinaNaPauta.IsPrimaryKey = False
        colvarMostraDisciplinaNaPauta.IsForeignKey = False
        colvarMostraDisciplinaNaPauta.IsReadOnly = False        
        schema.Columns.Add(colvarMostraDisciplinaNaPauta)
        
        Dim colvarDisciplinaActiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDisciplinaActiva.ColumnName = "DisciplinaActiva"
        colvarDisciplinaActiva.DataType = DbType.Boolean
        colvarDisciplinaActiva.MaxLength = 0
        colvarDisciplinaActiva.AutoIncrement = False
        colvarDisciplinaActiva.IsNullable = True
        colvarDisciplinaActiva.IsPrimaryKey = False
        colvarDisciplinaActiva.IsForeignKey = False
        colvarDisciplinaActiva.IsReadOnly = False        
        schema.Columns.Add(colvarDisciplinaActiva)
        
        Dim colvarComplementoCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarComplementoCurricular.ColumnName = "ComplementoCurricular"
        colvarComplementoCurricular.DataType = DbType.Boolean
        colvarComplementoCurricular.MaxLength = 0
        colvarComplementoCurricular.AutoIncrement = False
        colvarComplementoCurricular.IsNullable = True
        colvarComplementoCurricular.IsPrimaryKey = False
        colvarComplementoCurricular.IsForeignKey = False
        colvarComplementoCurricular.IsReadOnly = False        
        schema.Columns.Add(colvarComplementoCurricular)
        
        Dim colvarDisciplinaAEC As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDisciplinaAEC.ColumnName = "DisciplinaAEC"
        colvarDisciplinaAEC.DataType = DbType.Boolean
        colvarDisciplinaAEC.MaxLength = 0
        colvarDisciplinaAEC.AutoIncrement = False
        colvarDisciplinaAEC.IsNullable = True
        colvarDisciplinaAEC.IsPrimaryKey = False
        colvarDisciplinaAEC.IsForeignKey = False
        colvarDisciplinaAEC.IsReadOnly = False        
        schema.Columns.Add(colvarDisciplinaAEC)
        
        Dim colvarMostraEmRegistosAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarMostraEmRegistosAvaliacao.ColumnName = "MostraEmRegistosAvaliacao"
        colvarMostraEmRegistosAvaliacao.DataType = DbType.Boolean
        colvarMostraEmRegistosAvaliacao.MaxLength = 0
        colvarMostraEmRegistosAvaliacao.AutoIncrement = False
        ' The other non-nullable data column, again with a default expression. Its property getter
        ' still maps a missing value to False.
        colvarMostraEmRegistosAvaliacao.IsNullable = False
        colvarMostraEmRegistosAvaliacao.IsPrimaryKey = False
        colvarMostraEmRegistosAvaliacao.IsForeignKey = False
        colvarMostraEmRegistosAvaliacao.IsReadOnly = False
        colvarMostraEmRegistosAvaliacao.DefaultSetting = "((1))"        
        schema.Columns.Add(colvarMostraEmRegistosAvaliacao)
        
        ' Assigning BaseSchema is what the Schema property checks, so once this line runs, later
        ' Schema calls stop rebuilding.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_MatrizCurricular",schema)
        End If
        
    End Sub
    
    ''' <summary>
    ''' Returns a SubSonic Query bound to this table. Going through Schema ensures the schema is
    ''' built even if no MatrizCurricular instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
    #End Region
    
    #Region "Props"
    
    ''' <summary>
    ''' Read directly as Integer, without the NULL check used on the other integer columns, because
    ''' the key column is declared non-nullable.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Pk_MatrizCurricular")> _
    Public Property Pk_MatrizCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(MatrizCurricular.Columns.Pk_MatrizCurricular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(MatrizCurricular.Columns.Pk_MatrizCurricular, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable column exposed as a plain Integer. Example: a stored NULL reads as 0 and a stored
    ''' 12 reads as 12, so 0 and NULL look the same here; use Fk_CursoHasValue to tell them apart.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_Curso)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(MatrizCurricular.Columns.Fk_Curso, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Reports and controls the NULL state of FK_Curso and is left out of XML output. Setting False
    ''' writes NULL. Setting True writes 0 only when the column is NULL. Example: with 12 stored,
    ''' True keeps 12; with NULL stored, True stores 0 and the getter then returns True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Fk_CursoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_Curso).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before the branch because the True case must know whether
            ' a value already exists.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_Curso)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.Fk_Curso, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.Fk_Curso, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same NULL-to-0 mapping as Fk_Curso; OrdemHasValue separates an unset position from an
    ''' explicit 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Ordem")> _
    Public Property Ordem() As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Ordem)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(MatrizCurricular.Columns.Ordem, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting False clears the position to NULL; setting True on a NULL position stores 0.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property OrdemHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Ordem).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Ordem)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.Ordem, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.Ordem, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NULL FK_Disciplina reads as 0; check Fk_DisciplinaHasValue before treating 0 as a real
    ''' discipline key.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_Disciplina)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(MatrizCurricular.Columns.Fk_Disciplina, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same rules as the other integer HasValue pairs: False writes NULL, and True fills 0 only
    ''' into a NULL column.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_Disciplina).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_Disciplina)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.Fk_Disciplina, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.Fk_Disciplina, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Strings are returned exactly as GetColumnValue gives them, with no fallback value and no
    ''' HasValue companion, unlike the Integer, DateTime and Boolean properties.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Categoria")> _
    Public Property Categoria() As String
        Get
            Return GetColumnValue(Of String)(MatrizCurricular.Columns.Categoria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(MatrizCurricular.Columns.Categoria, value)
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttribute("SubCategoria")> _
    Public Property SubCategoria() As String
        Get
            Return GetColumnValue(Of String)(MatrizCurricular.Columns.SubCategoria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(MatrizCurricular.Columns.SubCategoria, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A NULL CreatedOn reads as 1 January 1900, so that date also acts as the not-set marker;
    ''' check CreatedOnHasValue instead of comparing dates.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(MatrizCurricular.Columns.CreatedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(MatrizCurricular.Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting True on a NULL CreatedOn stores the same 1900-01-01 fallback that the getter
    ''' returns. The read value stays the same, but HasValue becomes True and the row then holds a
    ''' real date.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(MatrizCurricular.Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(MatrizCurricular.Columns.CreatedOn)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.CreatedOn, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(MatrizCurricular.Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(MatrizCurricular.Columns.CreatedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Same 1 January 1900 fallback as CreatedOn when ModifiedOn is NULL.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(MatrizCurricular.Columns.ModifiedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(MatrizCurricular.Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' False writes NULL; True on a NULL column stores 1900-01-01 and leaves an existing date
    ''' untouched.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(MatrizCurricular.Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(MatrizCurricular.Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.ModifiedOn, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(MatrizCurricular.Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(MatrizCurricular.Columns.ModifiedBy, value)
        End Set
    End Property
    
    ''' <summary>
    ''' NULL reads as 0, so a row without an option group and one pointing at key 0 look alike
    ''' unless Fk_GrupoOpcaoDisciplinarHasValue is checked.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Fk_GrupoOpcaoDisciplinar")> _
    Public Property Fk_GrupoOpcaoDisciplinar() As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_GrupoOpcaoDisciplinar)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(MatrizCurricular.Columns.Fk_GrupoOpcaoDisciplinar, value)
        End Set
    End Property
    
    ''' <summary>
    ''' False clears the group to NULL; True stores 0 only when the column is currently NULL.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_GrupoOpcaoDisciplinar).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(MatrizCurricular.Columns.Fk_GrupoOpcaoDisciplinar)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.Fk_GrupoOpcaoDisciplinar, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The column is non-nullable, so the value is read directly as Integer and there is no
    ''' HasValue companion.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("CargaHorariaTotal")> _
    Public Property CargaHorariaTotal() As Integer
        Get
            Return GetColumnValue(Of Integer)(MatrizCurricular.Columns.CargaHorariaTotal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(MatrizCurricular.Columns.CargaHorariaTotal, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Boolean columns map NULL to False; MostraDisciplinaNaPautaHasValue separates an explicit
    ''' False from NULL.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("MostraDisciplinaNaPauta")> _
    Public Property MostraDisciplinaNaPauta() As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.MostraDisciplinaNaPauta)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(MatrizCurricular.Columns.MostraDisciplinaNaPauta, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting True on a NULL flag stores False, so the column becomes non-NULL without switching
    ''' the flag on; turning it on still needs the main property.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property MostraDisciplinaNaPautaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.MostraDisciplinaNaPauta).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.MostraDisciplinaNaPauta)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.MostraDisciplinaNaPauta, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.MostraDisciplinaNaPauta, False)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NULL reads as False, so an unset row looks the same as an inactive one unless
    ''' DisciplinaActivaHasValue is checked.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DisciplinaActiva")> _
    Public Property DisciplinaActiva() As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.DisciplinaActiva)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(MatrizCurricular.Columns.DisciplinaActiva, value)
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property DisciplinaActivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.DisciplinaActiva).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.DisciplinaActiva)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.DisciplinaActiva, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.DisciplinaActiva, False)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same NULL-to-False mapping as the other Boolean columns.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("ComplementoCurricular")> _
    Public Property ComplementoCurricular() As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.ComplementoCurricular)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(MatrizCurricular.Columns.ComplementoCurricular, value)
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ComplementoCurricularHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.ComplementoCurricular).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.ComplementoCurricular)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.ComplementoCurricular, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.ComplementoCurricular, False)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same NULL-to-False mapping; DisciplinaAECHasValue reports whether the column actually holds
    ''' a value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("DisciplinaAEC")> _
    Public Property DisciplinaAEC() As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.DisciplinaAEC)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(MatrizCurricular.Columns.DisciplinaAEC, value)
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property DisciplinaAECHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.DisciplinaAEC).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.DisciplinaAEC)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.DisciplinaAEC, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.DisciplinaAEC, False)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The getter falls back to False on NULL, even though the schema gives this non-nullable
    ''' column a default expression.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("MostraEmRegistosAvaliacao")> _
    Public Property MostraEmRegistosAvaliacao() As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.MostraEmRegistosAvaliacao)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(MatrizCurricular.Columns.MostraEmRegistosAvaliacao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' A HasValue pair on a column declared non-nullable. Setting it to False writes NULL into the
    ''' in-memory record.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property MostraEmRegistosAvaliacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.MostraEmRegistosAvaliacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(MatrizCurricular.Columns.MostraEmRegistosAvaliacao)
            If Not value Then
                SetColumnValue(MatrizCurricular.Columns.MostraEmRegistosAvaliacao, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(MatrizCurricular.Columns.MostraEmRegistosAvaliacao, False)
            End If
        End Set
    End Property
    
    #End Region
    
    #Region ""
    
        
    ''' <summary>
    ''' Creates and saves a new row in one call. Every column except the auto-increment key comes
    ''' from the parameters. Because the typed setters take plain values, integer, date and flag
    ''' columns are written with concrete values, for example 0 for a course or 1900-01-01 for a
    ''' date, never NULL.
    ''' </summary>
    Public Shared Sub Insert(  varFk_Curso As Integer,   varOrdem As Integer,   varFk_Disciplina As Integer,   varCategoria As String,   varSubCategoria As String,   varCreatedOn As DateTime,   varCreatedBy As String,   varModifiedOn As DateTime,   varModifiedBy As String,   varFk_GrupoOpcaoDisciplinar As Integer,   varCargaHorariaTotal As Integer,   varMostraDisciplinaNaPauta As Boolean,   varDisciplinaActiva As Boolean,   varComplementoCurricular As Boolean,   varDisciplinaAEC As Boolean,   varMostraEmRegistosAvaliacao As Boolean)
    
        ' The parameterless constructor applies defaults and marks the instance new, so Save
        ' handles it as an insert.
        Dim item As MatrizCurricular = New MatrizCurricular
        
                
        item.Fk_Curso = varFk_Curso

                
        item.Ordem = varOrdem

                
        item.Fk_Disciplina = varFk_Disciplina

                
        item.Categoria = varCategoria

                
        item.SubCategoria = varSubCategoria

                
        item.CreatedOn = varCreatedOn

                
        item.CreatedBy = varCreatedBy

                
        item.ModifiedOn = varModifiedOn

                
        item.ModifiedBy = varModifiedBy

                
        item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar

                
        item.CargaHorariaTotal = varCargaHorariaTotal

                
        item.MostraDisciplinaNaPauta = varMostraDisciplinaNaPauta

                
        item.DisciplinaActiva = varDisciplinaActiva

                
        item.ComplementoCurricular = varComplementoCurricular

                
        item.DisciplinaAEC = varDisciplinaAEC

                
        item.MostraEmRegistosAvaliacao = varMostraEmRegistosAvaliacao

        
        ' The user name passed to Save comes from the web request when one exists, otherwise from
        ' the current thread's principal, so the routine runs both inside and outside a web
        ' request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

        
    End Sub
    
    ''' <summary>
    ''' Overwrites an existing row identified by varPk_MatrizCurricular without reading it first.
    ''' Every column, including CreatedOn and CreatedBy, is replaced by the parameters, so callers
    ''' must pass the values they want to keep.
    ''' </summary>
    Public Shared Sub Update(  varPk_MatrizCurricular As Integer,   varFk_Curso As Integer,   varOrdem As Integer,   varFk_Disciplina As Integer,   varCategoria As String,   varSubCategoria As String,   varCreatedOn As DateTime,   varCreatedBy As String,   varModifiedOn As DateTime,   varModifiedBy As String,   varFk_GrupoOpcaoDisciplinar As Integer,   varCargaHorariaTotal As Integer,   varMostraDisciplinaNaPauta As Boolean,   varDisciplinaActiva As Boolean,   varComplementoCurricular As Boolean,   varDisciplinaAEC As Boolean,   varMostraEmRegistosAvaliacao As Boolean)
    
        ' A blank instance is used instead of loading the row; the constructor marks it new, and
        ' the IsNew line below undoes that.
        Dim item As MatrizCurricular = New MatrizCurricular()
        
                
        ' The key must be set so that the save targets the intended existing row.
        item.Pk_MatrizCurricular = varPk_MatrizCurricular

                
        item.Fk_Curso = varFk_Curso

                
        item.Ordem = varOrdem

                
        item.Fk_Disciplina = varFk_Disciplina

                
        item.Categoria = varCategoria

                
        item.SubCategoria = varSubCategoria

                
        item.CreatedOn = varCreatedOn

                
        item.CreatedBy = varCreatedBy

                
        item.ModifiedOn = varModifiedOn

                
        item.ModifiedBy = varModifiedBy

                
        item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar

                
        item.CargaHorariaTotal = varCargaHorariaTotal

                
        item.MostraDisciplinaNaPauta = varMostraDisciplinaNaPauta

                
        item.DisciplinaActiva = varDisciplinaActiva

                
        item.ComplementoCurricular = varComplementoCurricular

                
        item.DisciplinaAEC = varDisciplinaAEC

                
        item.MostraEmRegistosAvaliacao = varMostraEmRegistosAvaliacao

        
            ' Clearing IsNew makes Save treat the record as an existing row keyed by the assigned
            ' primary key, instead of inserting a new one.
            item.IsNew = False
            
            ' Same user-name choice as Insert: the web request user when present, otherwise the
            ' thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        
    End Sub
    
    #End Region
    
    #Region "Typed Columns"
    
    ''' <summary>
    ''' Index 0 matches PK_MatrizCurricular because it is the first column added in GetTableSchema.
    ''' Each accessor below relies on the same order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MatrizCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 4 is Categoria because it is the fifth Add call in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property SubCategoriaColumn() As TableSchema.TableColumn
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
    
    Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 11 is CargaHorariaTotal, the twelfth column added.
    ''' </summary>
    Public Shared ReadOnly Property CargaHorariaTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property MostraDisciplinaNaPautaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property DisciplinaActivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property ComplementoCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property DisciplinaAECColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 16 is the last position, matching MostraEmRegistosAvaliacao, the seventeenth and final
    ''' column added.
    ''' </summary>
    Public Shared ReadOnly Property MostraEmRegistosAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    #End Region
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings. The properties pass them to
    ''' GetColumnValue and SetColumnValue, and callers can pass them to the column-value
    ''' constructor. The values keep the database spelling, so Pk_MatrizCurricular holds
    ''' PK_MatrizCurricular.
    ''' </summary>
    Public Structure Columns
        
        Dim x As Integer
        Public Shared Pk_MatrizCurricular As String = "PK_MatrizCurricular"
        Public Shared Fk_Curso As String = "FK_Curso"
        Public Shared Ordem As String = "Ordem"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Categoria As String = "Categoria"
        Public Shared SubCategoria As String = "SubCategoria"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' Like the other FK columns, the value keeps the uppercase FK prefix of the database name,
        ''' while the member name uses Fk.
        ''' </summary>
        Public Shared Fk_GrupoOpcaoDisciplinar As String = "FK_GrupoOpcaoDisciplinar"
        Public Shared CargaHorariaTotal As String = "CargaHorariaTotal"
        Public Shared MostraDisciplinaNaPauta As String = "MostraDisciplinaNaPauta"
        Public Shared DisciplinaActiva As String = "DisciplinaActiva"
        Public Shared ComplementoCurricular As String = "ComplementoCurricular"
        Public Shared DisciplinaAEC As String = "DisciplinaAEC"
        Public Shared MostraEmRegistosAvaliacao As String = "MostraEmRegistosAvaliacao"
        
    End Structure
    
    #End Region
    
End Class
End Namespace
