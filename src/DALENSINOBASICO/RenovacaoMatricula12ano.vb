' Maps one row of the dbo.M_RenovacaoMatricula12ano table onto a SubSonic ActiveRecord object with
' typed properties. It also offers shared Insert and Update helpers that save a whole row from a
' flat argument list. The table layout is built once in code by GetTableSchema, kept in the shared
' BaseSchema and registered with the SubSonicProviderEnsinoBasico provider. Every constructor, the
' Schema property and CreateQuery go through that step first, so the layout exists before any
' load, save or query. Properties reach values through the names in the Columns structure, and the
' shared column accessors reach columns by position.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the M_RenovacaoMatricula12ano table.
''' </summary>
<Serializable()> _
Public Class RenovacaoMatricula12ano
    Inherits ActiveRecord(Of RenovacaoMatricula12ano)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds a blank record for insertion. The schema comes first because SetDefaults and the
    ''' column setters work against the column list, then the code-side defaults are applied, and
    ''' then the record is marked new. Update reverses that state with IsNew = false before it
    ''' saves.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      ' Marking new comes last, after defaults have been written, so the record leaves the
      ' constructor in the new state that Insert saves from.
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Variant that takes defaults from the database definition through ForceDefaults, but only
    ''' when useDatabaseDefaults is True. When it is False, neither ForceDefaults nor SetDefaults
    ''' runs, so this is the one constructor that can produce a record with no default step at all.
    ''' Either way the record is marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' The one place where code-side defaults are applied. The parameterless, key and column-value
    ''' constructors call it; the useDatabaseDefaults constructor does not.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. keyID is taken as Object and handed to LoadByKey
    ''' unchanged, and PK_RenovacaoMatricula12 is the only column the schema flags IsPrimaryKey, so
    ''' it is the column matched.
    ''' </summary>
    Public Sub New(keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      ' Defaults are applied before the load, so any column the load fills replaces the default
      ' written a moment earlier.
      LoadByKey(keyID)
    End Sub
	
	''' <summary>
	''' Loads by an arbitrary column. columnName must be a database column name as held in the
	''' Columns structure: for example "FK_Matricula" or "ID_Curso", not the property spellings
	''' Fk_Matricula or Id_Curso.
	''' </summary>
	Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
		
    ''' <summary>
    ''' Protected and Shared so that both the constructors and the Schema getter can trigger schema
    ''' construction. It only forwards to GetTableSchema, whose IsSchemaInitialized guard skips the
    ''' rebuild once the table exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Gives lazy access to the shared table definition, so static code such as CreateQuery or the
	''' positional column accessors works before any record has been constructed.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
        ' BaseSchema stays Nothing until GetTableSchema assigns it near its end. This branch
        ' builds and registers the table on first access from static code.
        If BaseSchema Is Nothing Then
          SetSQLProps()
        End If
        Return BaseSchema
      End Get
    End Property
    
    ''' <summary>
    ''' Declares the table layout in code rather than reading it from the database, then publishes
    ''' it. The order of the Add calls below fixes each column's index, and the shared ...Column
    ''' accessors near the end of the class rely on it: PK_RenovacaoMatricula12 is 0 and Sexo is 44.
    ''' Inserting, removing or reordering a column here shifts every later index and would make
    ''' those accessors return the wrong column.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
      ' Guard so the table object is built and registered only once. Without it, every constructor
      ' call would create a fresh table and register it with the provider again.
      If Not IsSchemaInitialized Then        
        'Schema declaration
        Dim tbl As TableSchema.Table = New TableSchema.Table("M_RenovacaoMatricula12ano", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        ' Starts with an empty collection. Each column joins it through the Add call after its
        ' settings, and its index is the number of columns added before it.
        tbl.Columns = New TableSchema.TableColumnCollection()
        tbl.SchemaName = "dbo"
        'columns
        
        Dim colvarPkRenovacaoMatricula12 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarPkRenovacaoMatricula12.ColumnName = "PK_RenovacaoMatricula12"
        colvarPkRenovacaoMatricula12.DataType = DbType.Int32
        ' MaxLength is 0 for every non-string column in this table. Only AnsiString columns carry
        ' a positive length, and Observacoes carries -1.
        colvarPkRenovacaoMatricula12.MaxLength = 0
        ' AutoIncrement marks this as a value the database generates. That is why Insert takes no
        ' key argument, while Update requires the key as its first argument to pick the row.
        colvarPkRenovacaoMatricula12.AutoIncrement = true
        ' This is the only column declared with IsNullable false; every other column accepts
        ' nulls. That is why each value-type column below gets a paired HasValue property, and why
        ' the Pk_RenovacaoMatricula12 getter reads a plain Integer.
        colvarPkRenovacaoMatricula12.IsNullable = false
        colvarPkRenovacaoMatricula12.IsPrimaryKey = true
        colvarPkRenovacaoMatricula12.IsForeignKey = false
        colvarPkRenovacaoMatricula12.IsReadOnly = false
        tbl.Columns.Add(colvarPkRenovacaoMatricula12)
        
        Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarFkMatricula.ColumnName = "FK_Matricula"
        colvarFkMatricula.DataType = DbType.Int32
        colvarFkMatricula.MaxLength = 0
        colvarFkMatricula.AutoIncrement = false
        ' Nullable integer. The Fk_Matricula property maps a stored null to 0, so only
        ' Fk_MatriculaHasValue tells a null apart from a stored 0.
        colvarFkMatricula.IsNullable = true
        colvarFkMatricula.IsPrimaryKey = false
        colvarFkMatricula.IsForeignKey = false
        colvarFkMatricula.IsReadOnly = false
        tbl.Columns.Add(colvarFkMatricula)
        
        Dim colvarTransita As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarTransita.ColumnName = "Transita"
        ' Nullable DbType.Boolean. The Transita property reads a null as False, so only
        ' TransitaHasValue separates an absent value from a real False.
        colvarTransita.DataType = DbType.Boolean
        colvarTransita.MaxLength = 0
        colvarTransita.AutoIncrement = false
        colvarTransita.IsNullable = true
        colvarTransita.IsPrimaryKey = false
        colvarTransita.IsForeignKey = false
        colvarTransita.IsReadOnly = false
        tbl.Columns.Add(colvarTransita)
        
        Dim colvarFkEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarFkEncarregadoEducacao.ColumnName = "FK_EncarregadoEducacao"
        colvarFkEncarregadoEducacao.DataType = DbType.Int32
        colvarFkEncarregadoEducacao.MaxLength = 0
        colvarFkEncarregadoEducacao.AutoIncrement = false
        colvarFkEncarregadoEducacao.IsNullable = true
        colvarFkEncarregadoEducacao.IsPrimaryKey = false
        colvarFkEncarregadoEducacao.IsForeignKey = false
        colvarFkEncarregadoEducacao.IsReadOnly = false
        tbl.Columns.Add(colvarFkEncarregadoEducacao)
        
        Dim colvarNomeEE As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarNomeEE.ColumnName = "NomeEE"
        ' AnsiString is the non-Unicode string DbType. 255 is the character bound declared for
        ' NomeEE and for most other text columns in this table.
        colvarNomeEE.DataType = DbType.AnsiString
        colvarNomeEE.MaxLength = 255
        colvarNomeEE.AutoIncrement = false
        colvarNomeEE.IsNullable = true
        colvarNomeEE.IsPrimaryKey = false
        colvarNomeEE.IsForeignKey = false
        colvarNomeEE.IsReadOnly = false
        tbl.Columns.Add(colvarNomeEE)
        
        Dim colvarMorada As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMorada.ColumnName = "Morada"
        colvarMorada.DataType = DbType.AnsiString
        colvarMorada.MaxLength = 255
        colvarMorada.AutoIncrement = false
        colvarMorada.IsNullable = true
        colvarMorada.IsPrimaryKey = false
        colvarMorada.IsForeignKey = false
        colvarMorada.IsReadOnly = false
        tbl.Columns.Add(colvarMorada)
        
        Dim colvarIDCodigoPostal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarIDCodigoPostal.ColumnName = "IDCodigoPostal"
        colvarIDCodigoPostal.DataType = DbType.Int32
        colvarIDCodigoPostal.MaxLength = 0
        colvarIDCodigoPostal.AutoIncrement = false
        colvarIDCodigoPostal.IsNullable = true
        colvarIDCodigoPostal.IsPrimaryKey = false
        colvarIDCodigoPostal.IsForeignKey = false
        colvarIDCodigoPostal.IsReadOnly = false
        tbl.Columns.Add(colvarIDCodigoPostal)
        
        Dim colvarTelefone As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarTelefone.ColumnName = "Telefone"
        colvarTelefone.DataType = DbType.AnsiString
        colvarTelefone.MaxLength = 255
        colvarTelefone.AutoIncrement = false
        colvarTelefone.IsNullable = true
        colvarTelefone.IsPrimaryKey = false
        colvarTelefone.IsForeignKey = false
        colvarTelefone.IsReadOnly = false
        tbl.Columns.Add(colvarTelefone)
        
        Dim colvarEmr_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarEmr_Unused.ColumnName = "EMR_Unused"
        ' EMR_Unused is declared exactly like the other nullable booleans. Its property,
        ' Emr_Unused, reaches it through a name that differs only in case.
        colvarEmr_Unused.DataType = DbType.Boolean
        colvarEmr_Unused.MaxLength = 0
        colvarEmr_Unused.AutoIncrement = false
        colvarEmr_Unused.IsNullable = true
        colvarEmr_Unused.IsPrimaryKey = false
        colvarEmr_Unused.IsForeignKey = false
        colvarEmr_Unused.IsReadOnly = false
        tbl.Columns.Add(colvarEmr_Unused)
        
        Dim colvarEMRDesc As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarEMRDesc.ColumnName = "EMRDesc"
        colvarEMRDesc.DataType = DbType.AnsiString
        ' EMRDesc is bounded at 50 characters, shorter than the 255 used by most text columns
        ' here.
        colvarEMRDesc.MaxLength = 50
        colvarEMRDesc.AutoIncrement = false
        colvarEMRDesc.IsNullable = true
        colvarEMRDesc.IsPrimaryKey = false
        colvarEMRDesc.IsForeignKey = false
        colvarEMRDesc.IsReadOnly = false
        tbl.Columns.Add(colvarEMRDesc)
        
        Dim colvarMudarCurso As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMudarCurso.ColumnName = "MudarCurso"
        colvarMudarCurso.DataType = DbType.Boolean
        colvarMudarCurso.MaxLength = 0
        colvarMudarCurso.AutoIncrement = false
        colvarMudarCurso.IsNullable = true
        colvarMudarCurso.IsPrimaryKey = false
        colvarMudarCurso.IsForeignKey = false
        colvarMudarCurso.IsReadOnly = false
        tbl.Columns.Add(colvarMudarCurso)
        
        Dim colvarId_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarId_Curso.ColumnName = "ID_Curso"
        colvarId_Curso.DataType = DbType.Int32
        colvarId_Curso.MaxLength = 0
        colvarId_Curso.AutoIncrement = false
        colvarId_Curso.IsNullable = true
        colvarId_Curso.IsPrimaryKey = false
        colvarId_Curso.IsForeignKey = false
        colvarId_Curso.IsReadOnly = false
        tbl.Columns.Add(colvarId_Curso)
        
        Dim colvarLe As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarLe.ColumnName = "LE"
        colvarLe.DataType = DbType.AnsiString
        ' LE and Disc1 to Disc3 share a 20-character bound, the narrowest one in this table.
        colvarLe.MaxLength = 20
        colvarLe.AutoIncrement = false
        colvarLe.IsNullable = true
        colvarLe.IsPrimaryKey = false
        colvarLe.IsForeignKey = false
        colvarLe.IsReadOnly = false
        tbl.Columns.Add(colvarLe)
        
        Dim colvarDisc1 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarDisc1.ColumnName = "Disc1"
        colvarDisc1.DataType = DbType.AnsiString
        colvarDisc1.MaxLength = 20
        colvarDisc1.AutoIncrement = false
        colvarDisc1.IsNullable = true
        colvarDisc1.IsPrimaryKey = false
        colvarDisc1.IsForeignKey = false
        colvarDisc1.IsReadOnly = false
        tbl.Columns.Add(colvarDisc1)
        
        Dim colvarDisc2 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarDisc2.ColumnName = "Disc2"
        colvarDisc2.DataType = DbType.AnsiString
        colvarDisc2.MaxLength = 20
        colvarDisc2.AutoIncrement = false
        colvarDisc2.IsNullable = true
        colvarDisc2.IsPrimaryKey = false
        colvarDisc2.IsForeignKey = false
        colvarDisc2.IsReadOnly = false
        tbl.Columns.Add(colvarDisc2)
        
        Dim colvarDisc3 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarDisc3.ColumnName = "Disc3"
        colvarDisc3.DataType = DbType.AnsiString
        colvarDisc3.MaxLength = 20
        colvarDisc3.AutoIncrement = false
        colvarDisc3.IsNullable = true
        colvarDisc3.IsPrimaryKey = false
        colvarDisc3.IsForeignKey = false
        colvarDisc3.IsReadOnly = false
        tbl.Columns.Add(colvarDisc3)
        
        Dim colvarMudarEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMudarEscola.ColumnName = "MudarEscola"
        colvarMudarEscola.DataType = DbType.Boolean
        colvarMudarEscola.MaxLength = 0
        colvarMudarEscola.AutoIncrement = false
        colvarMudarEscola.IsNullable = true
        colvarMudarEscola.IsPrimaryKey = false
        colvarMudarEscola.IsForeignKey = false
        colvarMudarEscola.IsReadOnly = false
        tbl.Columns.Add(colvarMudarEscola)
        
        ' MudarEscola1 to MudarEscola4 are text columns, unlike the boolean MudarEscola just
        ' before them. MudarEscola5 is added much later, at index 37, so the five text entries are
        ' not contiguous in column order.
        Dim colvarMudarEscola1 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMudarEscola1.ColumnName = "MudarEscola1"
        colvarMudarEscola1.DataType = DbType.AnsiString
        colvarMudarEscola1.MaxLength = 255
        colvarMudarEscola1.AutoIncrement = false
        colvarMudarEscola1.IsNullable = true
        colvarMudarEscola1.IsPrimaryKey = false
        colvarMudarEscola1.IsForeignKey = false
        colvarMudarEscola1.IsReadOnly = false
        tbl.Columns.Add(colvarMudarEscola1)
        
        Dim colvarMudarEscola2 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMudarEscola2.ColumnName = "MudarEscola2"
        colvarMudarEscola2.DataType = DbType.AnsiString
        colvarMudarEscola2.MaxLength = 255
        colvarMudarEscola2.AutoIncrement = false
        colvarMudarEscola2.IsNullable = true
        colvarMudarEscola2.IsPrimaryKey = false
        colvarMudarEscola2.IsForeignKey = false
        colvarMudarEscola2.IsReadOnly = false
        tbl.Columns.Add(colvarMudarEscola2)
        
        Dim colvarMudarEscola3 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMudarEscola3.ColumnName = "MudarEscola3"
        colvarMudarEscola3.DataType = DbType.AnsiString
        colvarMudarEscola3.MaxLength = 255
        colvarMudarEscola3.AutoIncrement = false
        colvarMudarEscola3.IsNullable = true
        colvarMudarEscola3.IsPrimaryKey = false
        colvarMudarEscola3.IsForeignKey = false
        colvarMudarEscola3.IsReadOnly = false
        tbl.Columns.Add(colvarMudarEscola3)
        
        Dim colvarMudarEscola4 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMudarEscola4.ColumnName = "MudarEscola4"
        colvarMudarEscola4.DataType = DbType.AnsiString
        colvarMudarEscola4.MaxLength = 255
        colvarMudarEscola4.AutoIncrement = false
        colvarMudarEscola4.IsNullable = true
        colvarMudarEscola4.IsPrimaryKey = false
        colvarMudarEscola4.IsForeignKey = false
        colvarMudarEscola4.IsReadOnly = false
        tbl.Columns.Add(colvarMudarEscola4)
        
        Dim colvarIDEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarIDEscola.ColumnName = "IDEscola"
        colvarIDEscola.DataType = DbType.Int32
        colvarIDEscola.MaxLength = 0
        colvarIDEscola.AutoIncrement = false
        colvarIDEscola.IsNullable = true
        colvarIDEscola.IsPrimaryKey = false
        colvarIDEscola.IsForeignKey = false
        colvarIDEscola.IsReadOnly = false
        tbl.Columns.Add(colvarIDEscola)
        
        Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarAnoLectivo.ColumnName = "AnoLectivo"
        colvarAnoLectivo.DataType = DbType.Int32
        colvarAnoLectivo.MaxLength = 0
        colvarAnoLectivo.AutoIncrement = false
        colvarAnoLectivo.IsNullable = true
        colvarAnoLectivo.IsPrimaryKey = false
        colvarAnoLectivo.IsForeignKey = false
        colvarAnoLectivo.IsReadOnly = false
        tbl.Columns.Add(colvarAnoLectivo)
        
        Dim colvarAnoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarAnoTurma.ColumnName = "AnoTurma"
        colvarAnoTurma.DataType = DbType.Int32
        colvarAnoTurma.MaxLength = 0
        colvarAnoTurma.AutoIncrement = false
        colvarAnoTurma.IsNullable = true
        colvarAnoTurma.IsPrimaryKey = false
        colvarAnoTurma.IsForeignKey = false
        colvarAnoTurma.IsReadOnly = false
        tbl.Columns.Add(colvarAnoTurma)
        
        Dim colvarTipoEE As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarTipoEE.ColumnName = "TipoEE"
        colvarTipoEE.DataType = DbType.Int32
        colvarTipoEE.MaxLength = 0
        colvarTipoEE.AutoIncrement = false
        colvarTipoEE.IsNullable = true
        colvarTipoEE.IsPrimaryKey = false
        colvarTipoEE.IsForeignKey = false
        colvarTipoEE.IsReadOnly = false
        tbl.Columns.Add(colvarTipoEE)
        
        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarCreatedOn.ColumnName = "CreatedOn"
        ' CreatedOn, ModifiedOn and DataNascimento are the DateTime columns. Their properties read
        ' a null as the year-1900 value built in the getters rather than as DateTime.MinValue.
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = false
        colvarCreatedOn.IsNullable = true
        colvarCreatedOn.IsPrimaryKey = false
        colvarCreatedOn.IsForeignKey = false
        colvarCreatedOn.IsReadOnly = false
        tbl.Columns.Add(colvarCreatedOn)
        
        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 255
        colvarCreatedBy.AutoIncrement = false
        colvarCreatedBy.IsNullable = true
        colvarCreatedBy.IsPrimaryKey = false
        colvarCreatedBy.IsForeignKey = false
        colvarCreatedBy.IsReadOnly = false
        tbl.Columns.Add(colvarCreatedBy)
        
        Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = false
        colvarModifiedOn.IsNullable = true
        colvarModifiedOn.IsPrimaryKey = false
        colvarModifiedOn.IsForeignKey = false
        colvarModifiedOn.IsReadOnly = false
        tbl.Columns.Add(colvarModifiedOn)
        
        Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 255
        colvarModifiedBy.AutoIncrement = false
        colvarModifiedBy.IsNullable = true
        colvarModifiedBy.IsPrimaryKey = false
        colvarModifiedBy.IsForeignKey = false
        colvarModifiedBy.IsReadOnly = false
        tbl.Columns.Add(colvarModifiedBy)
        
        Dim colvarTemIrmaosNasEscolasPretendidas As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarTemIrmaosNasEscolasPretendidas.ColumnName = "TemIrmaosNasEscolasPretendidas"
        colvarTemIrmaosNasEscolasPretendidas.DataType = DbType.Boolean
        colvarTemIrmaosNasEscolasPretendidas.MaxLength = 0
        colvarTemIrmaosNasEscolasPretendidas.AutoIncrement = false
        colvarTemIrmaosNasEscolasPretendidas.IsNullable = true
        colvarTemIrmaosNasEscolasPretendidas.IsPrimaryKey = false
        colvarTemIrmaosNasEscolasPretendidas.IsForeignKey = false
        colvarTemIrmaosNasEscolasPretendidas.IsReadOnly = false
        tbl.Columns.Add(colvarTemIrmaosNasEscolasPretendidas)
        
        Dim colvarNomeEscolaIrmaoFrequenta As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarNomeEscolaIrmaoFrequenta.ColumnName = "NomeEscolaIrmaoFrequenta"
        colvarNomeEscolaIrmaoFrequenta.DataType = DbType.AnsiString
        colvarNomeEscolaIrmaoFrequenta.MaxLength = 255
        colvarNomeEscolaIrmaoFrequenta.AutoIncrement = false
        colvarNomeEscolaIrmaoFrequenta.IsNullable = true
        colvarNomeEscolaIrmaoFrequenta.IsPrimaryKey = false
        colvarNomeEscolaIrmaoFrequenta.IsForeignKey = false
        colvarNomeEscolaIrmaoFrequenta.IsReadOnly = false
        tbl.Columns.Add(colvarNomeEscolaIrmaoFrequenta)
        
        Dim colvarNomeIrmao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarNomeIrmao.ColumnName = "NomeIrmao"
        colvarNomeIrmao.DataType = DbType.AnsiString
        colvarNomeIrmao.MaxLength = 255
        colvarNomeIrmao.AutoIncrement = false
        colvarNomeIrmao.IsNullable = true
        colvarNomeIrmao.IsPrimaryKey = false
        colvarNomeIrmao.IsForeignKey = false
        colvarNomeIrmao.IsReadOnly = false
        tbl.Columns.Add(colvarNomeIrmao)
        
        Dim colvarAnoEscolaridadeIrmao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarAnoEscolaridadeIrmao.ColumnName = "AnoEscolaridadeIrmao"
        ' AnoEscolaridadeIrmao and IdadeIrmao are declared as text, not integers. Any numeric use
        ' of them needs a parse by the caller.
        colvarAnoEscolaridadeIrmao.DataType = DbType.AnsiString
        colvarAnoEscolaridadeIrmao.MaxLength = 255
        colvarAnoEscolaridadeIrmao.AutoIncrement = false
        colvarAnoEscolaridadeIrmao.IsNullable = true
        colvarAnoEscolaridadeIrmao.IsPrimaryKey = false
        colvarAnoEscolaridadeIrmao.IsForeignKey = false
        colvarAnoEscolaridadeIrmao.IsReadOnly = false
        tbl.Columns.Add(colvarAnoEscolaridadeIrmao)
        
        Dim colvarIdadeIrmao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarIdadeIrmao.ColumnName = "IdadeIrmao"
        colvarIdadeIrmao.DataType = DbType.AnsiString
        colvarIdadeIrmao.MaxLength = 255
        colvarIdadeIrmao.AutoIncrement = false
        colvarIdadeIrmao.IsNullable = true
        colvarIdadeIrmao.IsPrimaryKey = false
        colvarIdadeIrmao.IsForeignKey = false
        colvarIdadeIrmao.IsReadOnly = false
        tbl.Columns.Add(colvarIdadeIrmao)
        
        Dim colvarCursoPretendido As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarCursoPretendido.ColumnName = "CursoPretendido"
        colvarCursoPretendido.DataType = DbType.AnsiString
        colvarCursoPretendido.MaxLength = 255
        colvarCursoPretendido.AutoIncrement = false
        colvarCursoPretendido.IsNullable = true
        colvarCursoPretendido.IsPrimaryKey = false
        colvarCursoPretendido.IsForeignKey = false
        colvarCursoPretendido.IsReadOnly = false
        tbl.Columns.Add(colvarCursoPretendido)
        
        Dim colvarMoralNaEscolaPretendida As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMoralNaEscolaPretendida.ColumnName = "MoralNaEscolaPretendida"
        colvarMoralNaEscolaPretendida.DataType = DbType.Boolean
        colvarMoralNaEscolaPretendida.MaxLength = 0
        colvarMoralNaEscolaPretendida.AutoIncrement = false
        colvarMoralNaEscolaPretendida.IsNullable = true
        colvarMoralNaEscolaPretendida.IsPrimaryKey = false
        colvarMoralNaEscolaPretendida.IsForeignKey = false
        colvarMoralNaEscolaPretendida.IsReadOnly = false
        tbl.Columns.Add(colvarMoralNaEscolaPretendida)
        
        Dim colvarNomeMoralNaEscolaPretendida As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarNomeMoralNaEscolaPretendida.ColumnName = "NomeMoralNaEscolaPretendida"
        colvarNomeMoralNaEscolaPretendida.DataType = DbType.AnsiString
        colvarNomeMoralNaEscolaPretendida.MaxLength = 255
        colvarNomeMoralNaEscolaPretendida.AutoIncrement = false
        colvarNomeMoralNaEscolaPretendida.IsNullable = true
        colvarNomeMoralNaEscolaPretendida.IsPrimaryKey = false
        colvarNomeMoralNaEscolaPretendida.IsForeignKey = false
        colvarNomeMoralNaEscolaPretendida.IsReadOnly = false
        tbl.Columns.Add(colvarNomeMoralNaEscolaPretendida)
        
        Dim colvarMudarEscola5 As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarMudarEscola5.ColumnName = "MudarEscola5"
        colvarMudarEscola5.DataType = DbType.AnsiString
        colvarMudarEscola5.MaxLength = 255
        colvarMudarEscola5.AutoIncrement = false
        colvarMudarEscola5.IsNullable = true
        colvarMudarEscola5.IsPrimaryKey = false
        colvarMudarEscola5.IsForeignKey = false
        colvarMudarEscola5.IsReadOnly = false
        tbl.Columns.Add(colvarMudarEscola5)
        
        Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarObservacoes.ColumnName = "Observacoes"
        colvarObservacoes.DataType = DbType.AnsiString
        ' -1 instead of a character count. SQL Server reports this length for max-sized columns,
        ' so Observacoes carries no fixed bound here.
        colvarObservacoes.MaxLength = -1
        colvarObservacoes.AutoIncrement = false
        colvarObservacoes.IsNullable = true
        colvarObservacoes.IsPrimaryKey = false
        colvarObservacoes.IsForeignKey = false
        colvarObservacoes.IsReadOnly = false
        tbl.Columns.Add(colvarObservacoes)
        
        Dim colvarEMRStatus As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarEMRStatus.ColumnName = "EMRStatus"
        colvarEMRStatus.DataType = DbType.Int32
        colvarEMRStatus.MaxLength = 0
        colvarEMRStatus.AutoIncrement = false
        colvarEMRStatus.IsNullable = true
        colvarEMRStatus.IsPrimaryKey = false
        colvarEMRStatus.IsForeignKey = false
        colvarEMRStatus.IsReadOnly = false
        tbl.Columns.Add(colvarEMRStatus)
        
        Dim colvarTelemovel As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarTelemovel.ColumnName = "Telemovel"
        colvarTelemovel.DataType = DbType.AnsiString
        colvarTelemovel.MaxLength = 255
        colvarTelemovel.AutoIncrement = false
        colvarTelemovel.IsNullable = true
        colvarTelemovel.IsPrimaryKey = false
        colvarTelemovel.IsForeignKey = false
        colvarTelemovel.IsReadOnly = false
        tbl.Columns.Add(colvarTelemovel)
        
        Dim colvarIdTipoIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarIdTipoIdentificacao.ColumnName = "IdTipoIdentificacao"
        colvarIdTipoIdentificacao.DataType = DbType.Int32
        colvarIdTipoIdentificacao.MaxLength = 0
        colvarIdTipoIdentificacao.AutoIncrement = false
        colvarIdTipoIdentificacao.IsNullable = true
        colvarIdTipoIdentificacao.IsPrimaryKey = false
        colvarIdTipoIdentificacao.IsForeignKey = false
        colvarIdTipoIdentificacao.IsReadOnly = false
        tbl.Columns.Add(colvarIdTipoIdentificacao)
        
        Dim colvarNumIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarNumIdentificacao.ColumnName = "NumIdentificacao"
        colvarNumIdentificacao.DataType = DbType.AnsiString
        colvarNumIdentificacao.MaxLength = 255
        colvarNumIdentificacao.AutoIncrement = false
        colvarNumIdentificacao.IsNullable = true
        colvarNumIdentificacao.IsPrimaryKey = false
        colvarNumIdentificacao.IsForeignKey = false
        colvarNumIdentificacao.IsReadOnly = false
        tbl.Columns.Add(colvarNumIdentificacao)
        
        Dim colvarDataNascimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarDataNascimento.ColumnName = "DataNascimento"
        colvarDataNascimento.DataType = DbType.DateTime
        colvarDataNascimento.MaxLength = 0
        colvarDataNascimento.AutoIncrement = false
        colvarDataNascimento.IsNullable = true
        colvarDataNascimento.IsPrimaryKey = false
        colvarDataNascimento.IsForeignKey = false
        colvarDataNascimento.IsReadOnly = false
        tbl.Columns.Add(colvarDataNascimento)
        
        Dim colvarSexo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
        colvarSexo.ColumnName = "Sexo"
        colvarSexo.DataType = DbType.AnsiString
        colvarSexo.MaxLength = 255
        colvarSexo.AutoIncrement = false
        colvarSexo.IsNullable = true
        colvarSexo.IsPrimaryKey = false
        colvarSexo.IsForeignKey = false
        colvarSexo.IsReadOnly = false
        tbl.Columns.Add(colvarSexo)
        
        ' BaseSchema is set before the table is registered with the provider. From here on, Schema
        ' takes its non-Nothing branch and returns this table.
        BaseSchema = tbl
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_RenovacaoMatricula12ano",tbl)
      End If
    End Sub
    
    ''' <summary>
    ''' Returns a SubSonic Query rooted on this table. Reading Schema here builds and registers the
    ''' table first if nothing else has done so.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
      Return New Query(Schema)
    End Function
#End Region

#Region "Props"
  ''' <summary>
  ''' XmlAttribute names follow the property spellings, not the column names. XML therefore carries
  ''' Pk_RenovacaoMatricula12 while the database column is PK_RenovacaoMatricula12, and the same
  ''' split applies to Fk_Matricula, Id_Curso, Le and Emr_Unused.
  ''' </summary>
  <XmlAttribute("Pk_RenovacaoMatricula12")> _
  Public Property Pk_RenovacaoMatricula12 As Integer
		Get
			' Read as a plain Integer with no null branch, unlike the other numeric columns,
			' because the schema declares this column non-nullable.
			Return GetColumnValue(Of Integer)(Columns.Pk_RenovacaoMatricula12)
		End Get
		Set
			SetColumnValue(Columns.Pk_RenovacaoMatricula12, value)
		End Set
	End Property
	  <XmlAttribute("Fk_Matricula")> _
  Public Property Fk_Matricula As Integer
		Get
            ' The column is read as Integer? once to test for Nothing and again to unwrap it. For
            ' example, a row with FK_Matricula null reads 0, and a row holding 0 also reads 0.
            If Me.GetColumnValue(Of Integer?)(Columns.Fk_Matricula) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.Fk_Matricula).Value
            End If
		End Get
		Set
			' Assigning any Integer, including 0, stores a concrete value. Within this class, a
			' null can be written to FK_Matricula only through Fk_MatriculaHasValue = False.
			SetColumnValue(Columns.Fk_Matricula, value)
		End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the HasValue flags out of serialized XML. A round trip through XmlSerializer
    ''' therefore carries 0 for a null FK_Matricula, and deserializing writes that 0 back as a real
    ''' value, so the null is lost.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue As Boolean
        Get
            ' True only when the stored value is not Nothing; a stored 0 counts as present.
            Return Not Me.GetColumnValue(Of Integer?)(Columns.Fk_Matricula) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                ' Setting True never overwrites an existing value: it reads the column and writes
                ' 0 only when it is null. For example, a stored 7 stays 7, and a stored null
                ' becomes 0.
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.Fk_Matricula, 0)
                End If
            Else
                ' Setting False writes Nothing, clearing the column. The Fk_Matricula getter then
                ' returns 0 again, the same reading it gave for a stored 0.
                Me.SetColumnValue(Columns.Fk_Matricula, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' Same pattern as the nullable integers, with False as the reading for a null.
	  ''' </summary>
	  <XmlAttribute("Transita")> _
  Public Property Transita As Boolean
		Get
            ' A caller testing If item.Transita treats a null the same as False. TransitaHasValue
            ' is the only way to tell the two apart.
            If Me.GetColumnValue(Of Boolean?)(Columns.Transita) Is Nothing Then
                Return False
            Else
                Return Me.GetColumnValue(Of Boolean?)(Columns.Transita).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.Transita, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property TransitaHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Boolean?)(Columns.Transita) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Boolean?)(Columns.Transita)
                If colValue Is Nothing Then
                    ' Writes False only when the column is null, leaving an existing True or False
                    ' unchanged.
                    Me.SetColumnValue(Columns.Transita, False)
                End If
            Else
                Me.SetColumnValue(Columns.Transita, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' Follows the Fk_Matricula pattern: a null reads as 0, and Fk_EncarregadoEducacaoHasValue
	  ''' controls and reports the null state.
	  ''' </summary>
	  <XmlAttribute("Fk_EncarregadoEducacao")> _
  Public Property Fk_EncarregadoEducacao As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.Fk_EncarregadoEducacao, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EncarregadoEducacaoHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao)
                If colValue Is Nothing Then
                    ' Because a null already reads back as 0, switching HasValue to True changes
                    ' what is stored but not what the Fk_EncarregadoEducacao getter returns.
                    Me.SetColumnValue(Columns.Fk_EncarregadoEducacao, 0)
                End If
            Else
                Me.SetColumnValue(Columns.Fk_EncarregadoEducacao, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' String properties have no HasValue companion and no null mapping of their own; whatever
	  ''' GetColumnValue returns is handed back. The property itself checks no length against the
	  ''' schema's 255 bound.
	  ''' </summary>
	  <XmlAttribute("NomeEE")> _
  Public Property NomeEE As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeEE)
		End Get
		Set
			SetColumnValue(Columns.NomeEE, value)
		End Set
	End Property
	  <XmlAttribute("Morada")> _
  Public Property Morada As String
		Get
			Return GetColumnValue(Of String)(Columns.Morada)
		End Get
		Set
			SetColumnValue(Columns.Morada, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Null maps to 0 as for the other nullable integers. IDCodigoPostalHasValue tells a null
	  ''' IDCodigoPostal from a stored 0.
	  ''' </summary>
	  <XmlAttribute("IDCodigoPostal")> _
  Public Property IDCodigoPostal As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.IDCodigoPostal) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.IDCodigoPostal).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.IDCodigoPostal, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property IDCodigoPostalHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.IDCodigoPostal) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.IDCodigoPostal)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.IDCodigoPostal, 0)
                End If
            Else
                Me.SetColumnValue(Columns.IDCodigoPostal, Nothing)
            End If
        End Set
    End Property
	  <XmlAttribute("Telefone")> _
  Public Property Telefone As String
		Get
			Return GetColumnValue(Of String)(Columns.Telefone)
		End Get
		Set
			SetColumnValue(Columns.Telefone, value)
		End Set
	End Property
	  ''' <summary>
	  ''' The property spelling differs in case from the column. Reads and writes go through
	  ''' Columns.Emr_Unused, whose value is "EMR_Unused", while XML uses the property spelling.
	  ''' </summary>
	  <XmlAttribute("Emr_Unused")> _
  Public Property Emr_Unused As Boolean
		Get
            If Me.GetColumnValue(Of Boolean?)(Columns.Emr_Unused) Is Nothing Then
                Return False
            Else
                Return Me.GetColumnValue(Of Boolean?)(Columns.Emr_Unused).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.Emr_Unused, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property Emr_UnusedHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Boolean?)(Columns.Emr_Unused) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Boolean?)(Columns.Emr_Unused)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.Emr_Unused, False)
                End If
            Else
                Me.SetColumnValue(Columns.Emr_Unused, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' Text bounded at 50 characters in the schema; the property passes values through unchanged.
	  ''' </summary>
	  <XmlAttribute("EMRDesc")> _
  Public Property EMRDesc As String
		Get
			Return GetColumnValue(Of String)(Columns.EMRDesc)
		End Get
		Set
			SetColumnValue(Columns.EMRDesc, value)
		End Set
	End Property
	  ''' <summary>
	  ''' A null MudarCurso reads as False. MudarCursoHasValue reports and sets the null state, as
	  ''' for Transita.
	  ''' </summary>
	  <XmlAttribute("MudarCurso")> _
  Public Property MudarCurso As Boolean
		Get
            If Me.GetColumnValue(Of Boolean?)(Columns.MudarCurso) Is Nothing Then
                Return False
            Else
                Return Me.GetColumnValue(Of Boolean?)(Columns.MudarCurso).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.MudarCurso, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property MudarCursoHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Boolean?)(Columns.MudarCurso) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Boolean?)(Columns.MudarCurso)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.MudarCurso, False)
                End If
            Else
                Me.SetColumnValue(Columns.MudarCurso, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' The column is named ID_Curso, and Columns.Id_Curso carries that spelling. Renaming the
	  ''' property leaves database access intact, but editing that Columns entry would point reads
	  ''' and writes at another column name.
	  ''' </summary>
	  <XmlAttribute("Id_Curso")> _
  Public Property Id_Curso As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.Id_Curso) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.Id_Curso).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.Id_Curso, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_CursoHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.Id_Curso) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.Id_Curso)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.Id_Curso, 0)
                End If
            Else
                Me.SetColumnValue(Columns.Id_Curso, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' Backed by the column LE; the property and XML spelling is Le.
	  ''' </summary>
	  <XmlAttribute("Le")> _
  Public Property Le As String
		Get
			Return GetColumnValue(Of String)(Columns.Le)
		End Get
		Set
			SetColumnValue(Columns.Le, value)
		End Set
	End Property
	  <XmlAttribute("Disc1")> _
  Public Property Disc1 As String
		Get
			Return GetColumnValue(Of String)(Columns.Disc1)
		End Get
		Set
			SetColumnValue(Columns.Disc1, value)
		End Set
	End Property
	  <XmlAttribute("Disc2")> _
  Public Property Disc2 As String
		Get
			Return GetColumnValue(Of String)(Columns.Disc2)
		End Get
		Set
			SetColumnValue(Columns.Disc2, value)
		End Set
	End Property
	  <XmlAttribute("Disc3")> _
  Public Property Disc3 As String
		Get
			Return GetColumnValue(Of String)(Columns.Disc3)
		End Get
		Set
			SetColumnValue(Columns.Disc3, value)
		End Set
	End Property
	  ''' <summary>
	  ''' The boolean member of the MudarEscola group. A null reads as False, and the numbered
	  ''' MudarEscola1 to MudarEscola5 properties are separate text columns.
	  ''' </summary>
	  <XmlAttribute("MudarEscola")> _
  Public Property MudarEscola As Boolean
		Get
            If Me.GetColumnValue(Of Boolean?)(Columns.MudarEscola) Is Nothing Then
                Return False
            Else
                Return Me.GetColumnValue(Of Boolean?)(Columns.MudarEscola).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.MudarEscola, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property MudarEscolaHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Boolean?)(Columns.MudarEscola) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Boolean?)(Columns.MudarEscola)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.MudarEscola, False)
                End If
            Else
                Me.SetColumnValue(Columns.MudarEscola, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' First of the text-valued MudarEscola columns, bounded at 255 characters in the schema.
	  ''' </summary>
	  <XmlAttribute("MudarEscola1")> _
  Public Property MudarEscola1 As String
		Get
			Return GetColumnValue(Of String)(Columns.MudarEscola1)
		End Get
		Set
			SetColumnValue(Columns.MudarEscola1, value)
		End Set
	End Property
	  <XmlAttribute("MudarEscola2")> _
  Public Property MudarEscola2 As String
		Get
			Return GetColumnValue(Of String)(Columns.MudarEscola2)
		End Get
		Set
			SetColumnValue(Columns.MudarEscola2, value)
		End Set
	End Property
	  <XmlAttribute("MudarEscola3")> _
  Public Property MudarEscola3 As String
		Get
			Return GetColumnValue(Of String)(Columns.MudarEscola3)
		End Get
		Set
			SetColumnValue(Columns.MudarEscola3, value)
		End Set
	End Property
	  <XmlAttribute("MudarEscola4")> _
  Public Property MudarEscola4 As String
		Get
			Return GetColumnValue(Of String)(Columns.MudarEscola4)
		End Get
		Set
			SetColumnValue(Columns.MudarEscola4, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Nullable integer read as 0 when null. IDEscolaHasValue separates a null from a stored 0.
	  ''' </summary>
	  <XmlAttribute("IDEscola")> _
  Public Property IDEscola As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.IDEscola) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.IDEscola).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.IDEscola, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property IDEscolaHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.IDEscola) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.IDEscola)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.IDEscola, 0)
                End If
            Else
                Me.SetColumnValue(Columns.IDEscola, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' A getter result of 0 can mean a null column. Range checks on AnoLectivo should test
	  ''' AnoLectivoHasValue first.
	  ''' </summary>
	  <XmlAttribute("AnoLectivo")> _
  Public Property AnoLectivo As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.AnoLectivo).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.AnoLectivo, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.AnoLectivo, 0)
                End If
            Else
                Me.SetColumnValue(Columns.AnoLectivo, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' Same null-to-0 mapping as AnoLectivo, with AnoTurmaHasValue for the null state.
	  ''' </summary>
	  <XmlAttribute("AnoTurma")> _
  Public Property AnoTurma As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.AnoTurma) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.AnoTurma).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.AnoTurma, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoTurmaHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.AnoTurma) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.AnoTurma)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.AnoTurma, 0)
                End If
            Else
                Me.SetColumnValue(Columns.AnoTurma, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' Nullable integer. TipoEE reads 0 for a null, and TipoEEHasValue carries the distinction.
	  ''' </summary>
	  <XmlAttribute("TipoEE")> _
  Public Property TipoEE As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.TipoEE) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.TipoEE).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.TipoEE, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoEEHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.TipoEE) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.TipoEE)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.TipoEE, 0)
                End If
            Else
                Me.SetColumnValue(Columns.TipoEE, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' A null reads as the year-1900 value built below rather than DateTime.MinValue, so code
	  ''' comparing against DateTime.MinValue will not detect a missing CreatedOn.
	  ''' </summary>
	  <XmlAttribute("CreatedOn")> _
  Public Property CreatedOn As DateTime
		Get
            If Me.GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                ' For example, a row with CreatedOn null returns this value here, while
                ' CreatedOnHasValue returns False for the same row.
                Return New DateTime(1900, 1, 1)
            Else
                Return Me.GetColumnValue(Of DateTime?)(Columns.CreatedOn).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                'if the col value is nothing, then set it to a blank date to ensure that a column is present
                If colValue Is Nothing Then
                    ' The getter already returns this same value for a null, so setting
                    ' CreatedOnHasValue True on a null column leaves the CreatedOn reading
                    ' unchanged while replacing the stored null with a real value.
                    Me.SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            Else
                Me.SetColumnValue(Columns.CreatedOn, Nothing)
            End If
        End Set
    End Property
	  ''' <summary>
	  ''' Insert and Update assign this column from their varCreatedBy argument. It is separate from
	  ''' the user name those methods pass to Save.
	  ''' </summary>
	  <XmlAttribute("CreatedBy")> _
  Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Same null mapping as CreatedOn: a null reads as the year-1900 value, and
	  ''' ModifiedOnHasValue reports the real state.
	  ''' </summary>
	  <XmlAttribute("ModifiedOn")> _
  Public Property ModifiedOn As DateTime
		Get
            If Me.GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return Me.GetColumnValue(Of DateTime?)(Columns.ModifiedOn).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                'if the col value is nothing, then set it to a blank date to ensure that a column is present
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            Else
                Me.SetColumnValue(Columns.ModifiedOn, Nothing)
            End If
        End Set
    End Property
	  <XmlAttribute("ModifiedBy")> _
  Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Boolean with the usual null-to-False reading. TemIrmaosNasEscolasPretendidasHasValue
	  ''' separates a null from False.
	  ''' </summary>
	  <XmlAttribute("TemIrmaosNasEscolasPretendidas")> _
  Public Property TemIrmaosNasEscolasPretendidas As Boolean
		Get
            If Me.GetColumnValue(Of Boolean?)(Columns.TemIrmaosNasEscolasPretendidas) Is Nothing Then
                Return False
            Else
                Return Me.GetColumnValue(Of Boolean?)(Columns.TemIrmaosNasEscolasPretendidas).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property TemIrmaosNasEscolasPretendidasHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Boolean?)(Columns.TemIrmaosNasEscolasPretendidas) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Boolean?)(Columns.TemIrmaosNasEscolasPretendidas)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, False)
                End If
            Else
                Me.SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, Nothing)
            End If
        End Set
    End Property
	  <XmlAttribute("NomeEscolaIrmaoFrequenta")> _
  Public Property NomeEscolaIrmaoFrequenta As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeEscolaIrmaoFrequenta)
		End Get
		Set
			SetColumnValue(Columns.NomeEscolaIrmaoFrequenta, value)
		End Set
	End Property
	  <XmlAttribute("NomeIrmao")> _
  Public Property NomeIrmao As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeIrmao)
		End Get
		Set
			SetColumnValue(Columns.NomeIrmao, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Held as text bounded at 255 characters, so no numeric conversion happens here.
	  ''' </summary>
	  <XmlAttribute("AnoEscolaridadeIrmao")> _
  Public Property AnoEscolaridadeIrmao As String
		Get
			Return GetColumnValue(Of String)(Columns.AnoEscolaridadeIrmao)
		End Get
		Set
			SetColumnValue(Columns.AnoEscolaridadeIrmao, value)
		End Set
	End Property
	  <XmlAttribute("IdadeIrmao")> _
  Public Property IdadeIrmao As String
		Get
			Return GetColumnValue(Of String)(Columns.IdadeIrmao)
		End Get
		Set
			SetColumnValue(Columns.IdadeIrmao, value)
		End Set
	End Property
	  <XmlAttribute("CursoPretendido")> _
  Public Property CursoPretendido As String
		Get
			Return GetColumnValue(Of String)(Columns.CursoPretendido)
		End Get
		Set
			SetColumnValue(Columns.CursoPretendido, value)
		End Set
	End Property
	  ''' <summary>
	  ''' A null reads as False, like the other nullable booleans, and
	  ''' MoralNaEscolaPretendidaHasValue carries the null state.
	  ''' </summary>
	  <XmlAttribute("MoralNaEscolaPretendida")> _
  Public Property MoralNaEscolaPretendida As Boolean
		Get
            If Me.GetColumnValue(Of Boolean?)(Columns.MoralNaEscolaPretendida) Is Nothing Then
                Return False
            Else
                Return Me.GetColumnValue(Of Boolean?)(Columns.MoralNaEscolaPretendida).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.MoralNaEscolaPretendida, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property MoralNaEscolaPretendidaHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Boolean?)(Columns.MoralNaEscolaPretendida) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Boolean?)(Columns.MoralNaEscolaPretendida)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.MoralNaEscolaPretendida, False)
                End If
            Else
                Me.SetColumnValue(Columns.MoralNaEscolaPretendida, Nothing)
            End If
        End Set
    End Property
	  <XmlAttribute("NomeMoralNaEscolaPretendida")> _
  Public Property NomeMoralNaEscolaPretendida As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeMoralNaEscolaPretendida)
		End Get
		Set
			SetColumnValue(Columns.NomeMoralNaEscolaPretendida, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Fifth text entry of the MudarEscola group. Its column sits at index 37, not next to
	  ''' MudarEscola4 at index 20.
	  ''' </summary>
	  <XmlAttribute("MudarEscola5")> _
  Public Property MudarEscola5 As String
		Get
			Return GetColumnValue(Of String)(Columns.MudarEscola5)
		End Get
		Set
			SetColumnValue(Columns.MudarEscola5, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Backed by the -1 length column, the only one without a positive bound in the schema.
	  ''' </summary>
	  <XmlAttribute("Observacoes")> _
  Public Property Observacoes As String
		Get
			Return GetColumnValue(Of String)(Columns.Observacoes)
		End Get
		Set
			SetColumnValue(Columns.Observacoes, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Nullable integer read as 0 when null, so a stored status of 0 and a missing status look
	  ''' the same without EMRStatusHasValue.
	  ''' </summary>
	  <XmlAttribute("EMRStatus")> _
  Public Property EMRStatus As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.EMRStatus) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.EMRStatus).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.EMRStatus, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property EMRStatusHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.EMRStatus) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.EMRStatus)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.EMRStatus, 0)
                End If
            Else
                Me.SetColumnValue(Columns.EMRStatus, Nothing)
            End If
        End Set
    End Property
	  <XmlAttribute("Telemovel")> _
  Public Property Telemovel As String
		Get
			Return GetColumnValue(Of String)(Columns.Telemovel)
		End Get
		Set
			SetColumnValue(Columns.Telemovel, value)
		End Set
	End Property
	  ''' <summary>
	  ''' Null reads as 0, and IdTipoIdentificacaoHasValue tells a missing value from a stored 0.
	  ''' </summary>
	  <XmlAttribute("IdTipoIdentificacao")> _
  Public Property IdTipoIdentificacao As Integer
		Get
            If Me.GetColumnValue(Of Integer?)(Columns.IdTipoIdentificacao) Is Nothing Then
                Return 0
            Else
                Return Me.GetColumnValue(Of Integer?)(Columns.IdTipoIdentificacao).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.IdTipoIdentificacao, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property IdTipoIdentificacaoHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of Integer?)(Columns.IdTipoIdentificacao) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of Integer?)(Columns.IdTipoIdentificacao)
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.IdTipoIdentificacao, 0)
                End If
            Else
                Me.SetColumnValue(Columns.IdTipoIdentificacao, Nothing)
            End If
        End Set
    End Property
	  <XmlAttribute("NumIdentificacao")> _
  Public Property NumIdentificacao As String
		Get
			Return GetColumnValue(Of String)(Columns.NumIdentificacao)
		End Get
		Set
			SetColumnValue(Columns.NumIdentificacao, value)
		End Set
	End Property
	  ''' <summary>
	  ''' A stored value equal to the year-1900 value reads the same as a null one. Only
	  ''' DataNascimentoHasValue separates the two.
	  ''' </summary>
	  <XmlAttribute("DataNascimento")> _
  Public Property DataNascimento As DateTime
		Get
            If Me.GetColumnValue(Of DateTime?)(Columns.DataNascimento) Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return Me.GetColumnValue(Of DateTime?)(Columns.DataNascimento).Value
            End If
		End Get
		Set
			SetColumnValue(Columns.DataNascimento, value)
		End Set
    End Property

    <XmlIgnore()> _
    Public Property DataNascimentoHasValue As Boolean
        Get
            Return Not Me.GetColumnValue(Of DateTime?)(Columns.DataNascimento) Is Nothing
        End Get
        Set
            'when setting a value
            If value Then
                Dim colValue = Me.GetColumnValue(Of DateTime?)(Columns.DataNascimento)
                'if the col value is nothing, then set it to a blank date to ensure that a column is present
                If colValue Is Nothing Then
                    Me.SetColumnValue(Columns.DataNascimento, New DateTime(1900, 1, 1))
                End If
            Else
                Me.SetColumnValue(Columns.DataNascimento, Nothing)
            End If
        End Set
    End Property
	  <XmlAttribute("Sexo")> _
  Public Property Sexo As String
		Get
			Return GetColumnValue(Of String)(Columns.Sexo)
		End Get
		Set
			SetColumnValue(Columns.Sexo, value)
		End Set
	End Property
	
#End Region

	
	

''' <summary>
''' Creates and saves one new row from a full argument list. Every value-type argument is
''' non-nullable, so each nullable integer, boolean and date column receives a concrete value: for
''' example, varIDEscola = 0 stores 0, not null. Only string columns can be left null, by passing
''' Nothing. No key is taken because the column is auto-increment.
''' </summary>
Public Shared Sub Insert(varFk_Matricula As Integer,varTransita As Boolean,varFk_EncarregadoEducacao As Integer,varNomeEE As String,varMorada As String,varIDCodigoPostal As Integer,varTelefone As String,varEmr_Unused As Boolean,varEMRDesc As String,varMudarCurso As Boolean,varId_Curso As Integer,varLe As String,varDisc1 As String,varDisc2 As String,varDisc3 As String,varMudarEscola As Boolean,varMudarEscola1 As String,varMudarEscola2 As String,varMudarEscola3 As String,varMudarEscola4 As String,varIDEscola As Integer,varAnoLectivo As Integer,varAnoTurma As Integer,varTipoEE As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varTemIrmaosNasEscolasPretendidas As Boolean,varNomeEscolaIrmaoFrequenta As String,varNomeIrmao As String,varAnoEscolaridadeIrmao As String,varIdadeIrmao As String,varCursoPretendido As String,varMoralNaEscolaPretendida As Boolean,varNomeMoralNaEscolaPretendida As String,varMudarEscola5 As String,varObservacoes As String,varEMRStatus As Integer,varTelemovel As String,varIdTipoIdentificacao As Integer,varNumIdentificacao As String,varDataNascimento As DateTime,varSexo As String)
	    ' The parameterless constructor applies defaults and marks the item new, which is the
	    ' state Save runs from here.
	    Dim item As New RenovacaoMatricula12ano()
	
		' Each assignment goes through a property setter and SetColumnValue with the Columns
		' names. The order of these assignments therefore does not change which column receives
		' which value.
		item.Fk_Matricula = varFk_Matricula
		
		item.Transita = varTransita
		
		item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
		
		item.NomeEE = varNomeEE
		
		item.Morada = varMorada
		
		item.IDCodigoPostal = varIDCodigoPostal
		
		item.Telefone = varTelefone
		
		' Emr_Unused receives True or False here; Insert cannot leave this column null.
		item.Emr_Unused = varEmr_Unused
		
		item.EMRDesc = varEMRDesc
		
		item.MudarCurso = varMudarCurso
		
		item.Id_Curso = varId_Curso
		
		item.Le = varLe
		
		item.Disc1 = varDisc1
		
		item.Disc2 = varDisc2
		
		item.Disc3 = varDisc3
		
		item.MudarEscola = varMudarEscola
		
		item.MudarEscola1 = varMudarEscola1
		
		item.MudarEscola2 = varMudarEscola2
		
		item.MudarEscola3 = varMudarEscola3
		
		item.MudarEscola4 = varMudarEscola4
		
		item.IDEscola = varIDEscola
		
		item.AnoLectivo = varAnoLectivo
		
		item.AnoTurma = varAnoTurma
		
		item.TipoEE = varTipoEE
		
		' CreatedOn and ModifiedOn are written exactly as passed; nothing in this method stamps
		' the current time.
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.TemIrmaosNasEscolasPretendidas = varTemIrmaosNasEscolasPretendidas
		
		item.NomeEscolaIrmaoFrequenta = varNomeEscolaIrmaoFrequenta
		
		item.NomeIrmao = varNomeIrmao
		
		item.AnoEscolaridadeIrmao = varAnoEscolaridadeIrmao
		
		item.IdadeIrmao = varIdadeIrmao
		
		item.CursoPretendido = varCursoPretendido
		
		item.MoralNaEscolaPretendida = varMoralNaEscolaPretendida
		
		item.NomeMoralNaEscolaPretendida = varNomeMoralNaEscolaPretendida
		
		item.MudarEscola5 = varMudarEscola5
		
		item.Observacoes = varObservacoes
		
		item.EMRStatus = varEMRStatus
		
		item.Telemovel = varTelemovel
		
		item.IdTipoIdentificacao = varIdTipoIdentificacao
		
		item.NumIdentificacao = varNumIdentificacao
		
		' Passing the year-1900 value writes it as a real DataNascimento, not a null, so
		' DataNascimentoHasValue will report True afterwards.
		item.DataNascimento = varDataNascimento
		
		item.Sexo = varSexo
		
	    ' The user name given to Save comes from the request identity when an ASP.NET context
	    ' exists, and otherwise from the current thread's principal. This lets the same method run
	    ' from pages and from code outside a request.
	    If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	

''' <summary>
''' Rewrites an existing row without loading it first. A fresh object receives every column from the
''' arguments, including the key, so every column is overwritten, and columns the caller does not
''' mean to change must still be passed with their stored values. For example, passing a default
''' varCreatedOn instead of the loaded one replaces the stored creation value.
''' </summary>
Public Shared Sub Update(varPk_RenovacaoMatricula12 As Integer,varFk_Matricula As Integer,varTransita As Boolean,varFk_EncarregadoEducacao As Integer,varNomeEE As String,varMorada As String,varIDCodigoPostal As Integer,varTelefone As String,varEmr_Unused As Boolean,varEMRDesc As String,varMudarCurso As Boolean,varId_Curso As Integer,varLe As String,varDisc1 As String,varDisc2 As String,varDisc3 As String,varMudarEscola As Boolean,varMudarEscola1 As String,varMudarEscola2 As String,varMudarEscola3 As String,varMudarEscola4 As String,varIDEscola As Integer,varAnoLectivo As Integer,varAnoTurma As Integer,varTipoEE As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varTemIrmaosNasEscolasPretendidas As Boolean,varNomeEscolaIrmaoFrequenta As String,varNomeIrmao As String,varAnoEscolaridadeIrmao As String,varIdadeIrmao As String,varCursoPretendido As String,varMoralNaEscolaPretendida As Boolean,varNomeMoralNaEscolaPretendida As String,varMudarEscola5 As String,varObservacoes As String,varEMRStatus As Integer,varTelemovel As String,varIdTipoIdentificacao As Integer,varNumIdentificacao As String,varDataNascimento As DateTime,varSexo As String)
	    ' Built with the parameterless constructor, which marks it new; the IsNew = false step
	    ' further down reverses that before saving.
	    Dim item As New RenovacaoMatricula12ano()
		
		   ' The key chooses the row that Save writes to; it must match an existing
		   ' PK_RenovacaoMatricula12 value.
		   item.Pk_RenovacaoMatricula12 = varPk_RenovacaoMatricula12
		
		   item.Fk_Matricula = varFk_Matricula
		
		   item.Transita = varTransita
		
		   item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
		
		   item.NomeEE = varNomeEE
		
		   item.Morada = varMorada
		
		   item.IDCodigoPostal = varIDCodigoPostal
		
		   item.Telefone = varTelefone
		
		   item.Emr_Unused = varEmr_Unused
		
		   item.EMRDesc = varEMRDesc
		
		   item.MudarCurso = varMudarCurso
		
		   item.Id_Curso = varId_Curso
		
		   item.Le = varLe
		
		   item.Disc1 = varDisc1
		
		   item.Disc2 = varDisc2
		
		   item.Disc3 = varDisc3
		
		   item.MudarEscola = varMudarEscola
		
		   item.MudarEscola1 = varMudarEscola1
		
		   item.MudarEscola2 = varMudarEscola2
		
		   item.MudarEscola3 = varMudarEscola3
		
		   item.MudarEscola4 = varMudarEscola4
		
		   item.IDEscola = varIDEscola
		
		   item.AnoLectivo = varAnoLectivo
		
		   item.AnoTurma = varAnoTurma
		
		   item.TipoEE = varTipoEE
		
		   ' CreatedOn and CreatedBy are overwritten like every other column, so callers must pass
		   ' the stored values to keep them.
		   item.CreatedOn = varCreatedOn
		
		   item.CreatedBy = varCreatedBy
		
		   item.ModifiedOn = varModifiedOn
		
		   item.ModifiedBy = varModifiedBy
		
		   item.TemIrmaosNasEscolasPretendidas = varTemIrmaosNasEscolasPretendidas
		
		   item.NomeEscolaIrmaoFrequenta = varNomeEscolaIrmaoFrequenta
		
		   item.NomeIrmao = varNomeIrmao
		
		   item.AnoEscolaridadeIrmao = varAnoEscolaridadeIrmao
		
		   item.IdadeIrmao = varIdadeIrmao
		
		   item.CursoPretendido = varCursoPretendido
		
		   item.MoralNaEscolaPretendida = varMoralNaEscolaPretendida
		
		   item.NomeMoralNaEscolaPretendida = varNomeMoralNaEscolaPretendida
		
		   item.MudarEscola5 = varMudarEscola5
		
		   item.Observacoes = varObservacoes
		
		   item.EMRStatus = varEMRStatus
		
		   item.Telemovel = varTelemovel
		
		   item.IdTipoIdentificacao = varIdTipoIdentificacao
		
		   item.NumIdentificacao = varNumIdentificacao
		
		   item.DataNascimento = varDataNascimento
		
		   item.Sexo = varSexo
		
	   ' Clears the new state set by the constructor, so Save treats the item as the existing row
	   ' identified by Pk_RenovacaoMatricula12. Without this line, the item would stay in the same
	   ' new state that Insert saves from.
	   item.IsNew = false
	    ' Same user-name choice as Insert: the request identity when an ASP.NET context exists,
	    ' otherwise the thread principal.
	    If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
    
    ''' <summary>
    ''' These accessors index Schema.Columns by position, matching the Add order in GetTableSchema,
    ''' so index 0 is the first column added. Reading Schema builds and registers the table on first
    ''' use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RenovacaoMatricula12Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property
    
    Public Shared ReadOnly Property TransitaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_EncarregadoEducacaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property
    
    Public Shared ReadOnly Property NomeEEColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property
    
    Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property
    
    Public Shared ReadOnly Property IDCodigoPostalColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property
    
    Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property
    
    ''' <summary>
    ''' Index 8 is EMR_Unused, the ninth column added.
    ''' </summary>
    Public Shared ReadOnly Property Emr_UnusedColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property
    
    Public Shared ReadOnly Property EMRDescColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(9)
      End Get
    End Property
    
    Public Shared ReadOnly Property MudarCursoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(10)
      End Get
    End Property
    
    Public Shared ReadOnly Property Id_CursoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(11)
      End Get
    End Property
    
    Public Shared ReadOnly Property LeColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(12)
      End Get
    End Property
    
    Public Shared ReadOnly Property Disc1Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(13)
      End Get
    End Property
    
    Public Shared ReadOnly Property Disc2Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(14)
      End Get
    End Property
    
    Public Shared ReadOnly Property Disc3Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(15)
      End Get
    End Property
    
    ''' <summary>
    ''' Index 16 is the boolean MudarEscola column; the text columns MudarEscola1 to MudarEscola4
    ''' follow at 17 to 20.
    ''' </summary>
    Public Shared ReadOnly Property MudarEscolaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(16)
      End Get
    End Property
    
    Public Shared ReadOnly Property MudarEscola1Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(17)
      End Get
    End Property
    
    Public Shared ReadOnly Property MudarEscola2Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(18)
      End Get
    End Property
    
    Public Shared ReadOnly Property MudarEscola3Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(19)
      End Get
    End Property
    
    Public Shared ReadOnly Property MudarEscola4Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(20)
      End Get
    End Property
    
    Public Shared ReadOnly Property IDEscolaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(21)
      End Get
    End Property
    
    ''' <summary>
    ''' Index 22 is AnoLectivo, added right after IDEscola at 21.
    ''' </summary>
    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(22)
      End Get
    End Property
    
    Public Shared ReadOnly Property AnoTurmaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(23)
      End Get
    End Property
    
    Public Shared ReadOnly Property TipoEEColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(24)
      End Get
    End Property
    
    ''' <summary>
    ''' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy occupy indexes 25 to 28, in that order.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(25)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(26)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(27)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(28)
      End Get
    End Property
    
    Public Shared ReadOnly Property TemIrmaosNasEscolasPretendidasColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(29)
      End Get
    End Property
    
    Public Shared ReadOnly Property NomeEscolaIrmaoFrequentaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(30)
      End Get
    End Property
    
    Public Shared ReadOnly Property NomeIrmaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(31)
      End Get
    End Property
    
    Public Shared ReadOnly Property AnoEscolaridadeIrmaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(32)
      End Get
    End Property
    
    Public Shared ReadOnly Property IdadeIrmaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(33)
      End Get
    End Property
    
    Public Shared ReadOnly Property CursoPretendidoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(34)
      End Get
    End Property
    
    Public Shared ReadOnly Property MoralNaEscolaPretendidaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(35)
      End Get
    End Property
    
    Public Shared ReadOnly Property NomeMoralNaEscolaPretendidaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(36)
      End Get
    End Property
    
    ''' <summary>
    ''' Index 37 is MudarEscola5, added after NomeMoralNaEscolaPretendida rather than beside
    ''' MudarEscola1 to MudarEscola4 at 17 to 20.
    ''' </summary>
    Public Shared ReadOnly Property MudarEscola5Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(37)
      End Get
    End Property
    
    ''' <summary>
    ''' Index 38 is Observacoes, the column declared with length -1.
    ''' </summary>
    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(38)
      End Get
    End Property
    
    Public Shared ReadOnly Property EMRStatusColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(39)
      End Get
    End Property
    
    Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(40)
      End Get
    End Property
    
    Public Shared ReadOnly Property IdTipoIdentificacaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(41)
      End Get
    End Property
    
    Public Shared ReadOnly Property NumIdentificacaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(42)
      End Get
    End Property
    
    Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(43)
      End Get
    End Property
    
    ''' <summary>
    ''' Index 44 is the last of the 45 columns. A column added after Sexo in GetTableSchema would
    ''' take index 45.
    ''' </summary>
    Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(44)
      End Get
    End Property
	#Region "Columns Struct"
	''' <summary>
	''' Central list of database column names used by every property getter and setter. Each string
	''' must equal the ColumnName set in GetTableSchema, or the property would read and write a
	''' column the schema does not hold.
	''' </summary>
	Public Structure Columns
		
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance field or event, and every
		 ''' other member here is Shared, so this field is what lets the Structure compile.
		 ''' </summary>
		 Public x As Integer
		 ''' <summary>
		 ''' Property spelling Pk_ differs in case from the column value "PK_RenovacaoMatricula12";
		 ''' the value is what reaches the database.
		 ''' </summary>
		 Public Shared Pk_RenovacaoMatricula12 As String = "PK_RenovacaoMatricula12"
		 Public Shared Fk_Matricula As String = "FK_Matricula"
		 Public Shared Transita As String = "Transita"
		 Public Shared Fk_EncarregadoEducacao As String = "FK_EncarregadoEducacao"
		 Public Shared NomeEE As String = "NomeEE"
		 Public Shared Morada As String = "Morada"
		 Public Shared IDCodigoPostal As String = "IDCodigoPostal"
		 Public Shared Telefone As String = "Telefone"
		 ''' <summary>
		 ''' Maps the property spelling Emr_Unused to the column "EMR_Unused".
		 ''' </summary>
		 Public Shared Emr_Unused As String = "EMR_Unused"
		 Public Shared EMRDesc As String = "EMRDesc"
		 Public Shared MudarCurso As String = "MudarCurso"
		 ''' <summary>
		 ''' Maps Id_Curso to "ID_Curso"; LoadByParam callers need this value, not the field name.
		 ''' </summary>
		 Public Shared Id_Curso As String = "ID_Curso"
		 ''' <summary>
		 ''' Maps Le to the column "LE".
		 ''' </summary>
		 Public Shared Le As String = "LE"
		 Public Shared Disc1 As String = "Disc1"
		 Public Shared Disc2 As String = "Disc2"
		 Public Shared Disc3 As String = "Disc3"
		 Public Shared MudarEscola As String = "MudarEscola"
		 Public Shared MudarEscola1 As String = "MudarEscola1"
		 Public Shared MudarEscola2 As String = "MudarEscola2"
		 Public Shared MudarEscola3 As String = "MudarEscola3"
		 Public Shared MudarEscola4 As String = "MudarEscola4"
		 Public Shared IDEscola As String = "IDEscola"
		 Public Shared AnoLectivo As String = "AnoLectivo"
		 Public Shared AnoTurma As String = "AnoTurma"
		 Public Shared TipoEE As String = "TipoEE"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 Public Shared TemIrmaosNasEscolasPretendidas As String = "TemIrmaosNasEscolasPretendidas"
		 Public Shared NomeEscolaIrmaoFrequenta As String = "NomeEscolaIrmaoFrequenta"
		 Public Shared NomeIrmao As String = "NomeIrmao"
		 Public Shared AnoEscolaridadeIrmao As String = "AnoEscolaridadeIrmao"
		 Public Shared IdadeIrmao As String = "IdadeIrmao"
		 Public Shared CursoPretendido As String = "CursoPretendido"
		 Public Shared MoralNaEscolaPretendida As String = "MoralNaEscolaPretendida"
		 Public Shared NomeMoralNaEscolaPretendida As String = "NomeMoralNaEscolaPretendida"
		 ''' <summary>
		 ''' MudarEscola5 is listed here after NomeMoralNaEscolaPretendida, mirroring its position
		 ''' in the schema.
		 ''' </summary>
		 Public Shared MudarEscola5 As String = "MudarEscola5"
		 Public Shared Observacoes As String = "Observacoes"
		 Public Shared EMRStatus As String = "EMRStatus"
		 Public Shared Telemovel As String = "Telemovel"
		 Public Shared IdTipoIdentificacao As String = "IdTipoIdentificacao"
		 Public Shared NumIdentificacao As String = "NumIdentificacao"
		 Public Shared DataNascimento As String = "DataNascimento"
		 ''' <summary>
		 ''' Last entry, matching the last column added in GetTableSchema at index 44.
		 ''' </summary>
		 Public Shared Sexo As String = "Sexo"
	End Structure
	#End Region
	
End Class
End Namespace
