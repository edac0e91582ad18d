' Maps rows of the dbo.M_RenovacaoMatricula table, reached through the
' SubSonicProviderEnsinoBasico data provider, onto a SubSonic ActiveRecord object with one typed
' property per column. A shared table schema is built once by GetTableSchema, stored in BaseSchema
' and registered with the provider. Every constructor, the Schema property and CreateQuery go
' through SetSQLProps, so the schema exists before any column is touched. Instance properties read
' and write values by the name strings held in the Columns structure, while the ...Column
' accessors return schema columns by position, so the order of the Add calls, the hard-coded
' indexes and the name strings must stay in step. Nullable columns surface as plain Integer,
' Boolean or DateTime values with a substitute for NULL, each paired with an XML-ignored HasValue
' flag that exposes and sets the null state. The shared Insert and Update helpers fill a fresh
' object from 44 or 45 arguments and save it under the current web or thread identity's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the M_RenovacaoMatricula table.
''' </summary>
<Serializable()> _
Public Class RenovacaoMatricula
    Inherits ActiveRecord(Of RenovacaoMatricula)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Constructs a new instance of the <see cref="RenovacaoMatricula"/> class.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps runs first in every constructor so the shared schema is built and registered
        ' before defaults are applied or the record is flagged.
        SetSQLProps()
        ' Gives the fresh record the base class default column values; the useDatabaseDefaults
        ' constructor is the only one that skips this step.
        InitSetDefaults()
        ' Flags the record as unsaved, so a later Save inserts a row; the shared Update helper
        ' reverses this by setting IsNew to False before it saves.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Constructs a new instance of the <see cref="RenovacaoMatricula"/> class.
    ''' </summary>
    ''' <param name="useDatabaseDefaults">if set to <c>false</c> [use database defaults] otherwise, the database defaults are used</param>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Same schema-first order as the parameterless constructor, but InitSetDefaults is never
        ' called here, so with an argument of False the record starts with no defaults applied at
        ' all.
        SetSQLProps()
        If useDatabaseDefaults Then
            ' Only a True argument reaches ForceDefaults; MarkNew below runs in both cases, so the
            ' record is treated as unsaved either way.
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Kept as one private step so the three constructors that want defaults share the same call
    ''' into the base class SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Constructs a new instance of the <see cref="RenovacaoMatricula"/> class and immediately loads its data from the database.
    ''' </summary>
    ''' <param name="keyID">The key ID.</param>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Defaults go in before the load, so any column the loaded row supplies replaces its
        ' default. Unlike the parameterless constructor there is no MarkNew call, so the record's
        ' state after construction comes from LoadByKey. keyID is compared with
        ' PK_RenovacaoMatricula, the only column marked as primary key.
        LoadByKey(keyID)
    End Sub


    ''' <summary>
    ''' Constructs a new instance of the <see cref="RenovacaoMatricula"/> class and immediately loads its data from the database.
    ''' </summary>
    ''' <param name="columnName">Name of the column.</param>
    ''' <param name="columnValue">The column value.</param>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnName is meant to be one of the Columns strings, for example Columns.Lei, whose
        ' value is "LEI"; defaults are set first exactly as in the key-based constructor, then
        ' LoadByParam picks the row by comparing that column with columnValue.
        LoadByParam(columnName, columnValue)
    End Sub
#End Region
#Region "Schema and Query Accessor	"
    ''' <summary>
    ''' Shared and protected so constructors, Schema and CreateQuery can all force setup; it only
    ''' delegates, and the IsSchemaInitialized guard in GetTableSchema turns every call after the
    ''' first into a no-op.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema assigns it, so code that reads Schema
            ' before any instance exists still triggers the build here.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' Every caller gets the one shared table object; the ...Column accessors further down
            ' index into its Columns collection by position.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table description once: name, DbType, length, nullability and key flags for each
    ''' of the 45 columns, then publishes it through BaseSchema and the provider. While
    ''' IsSchemaInitialized is True nothing is rebuilt.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_RenovacaoMatricula", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' Starts empty; the order of the Add calls below fixes each column's index, which the
            ' accessor region hard-codes, from PK_RenovacaoMatricula at 0 to Sexo at 44.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Owner schema dbo together with the table name identifies dbo.M_RenovacaoMatricula.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkRenovacaoMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 0, the key column: Int32, generated by the database and never null, which is
            ' why its property reads a plain Integer with no substitute value and no HasValue
            ' flag.
            colvarPkRenovacaoMatricula.ColumnName = "PK_RenovacaoMatricula"
            colvarPkRenovacaoMatricula.DataType = DbType.Int32
            ' MaxLength 0 appears on every non-string column in this table; only the AnsiString
            ' columns carry a length, and it is always 255, 50 or -1.
            colvarPkRenovacaoMatricula.MaxLength = 0
            ' With AutoIncrement True the database assigns the value on insert, so a record
            ' created through New() holds no database key until it is saved.
            colvarPkRenovacaoMatricula.AutoIncrement = True
            colvarPkRenovacaoMatricula.IsNullable = False
            ' The only column marked as primary key; it is the column LoadByKey matches and the
            ' one an update uses to pick its row.
            colvarPkRenovacaoMatricula.IsPrimaryKey = True
            ' IsForeignKey is False on every column of this table, the FK_ prefixed ones included,
            ' so the schema declares no links to other tables.
            colvarPkRenovacaoMatricula.IsForeignKey = False
            colvarPkRenovacaoMatricula.IsReadOnly = False
            schema.Columns.Add(colvarPkRenovacaoMatricula)

            Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 1, Int32 and nullable; the Fk_Matricula property reads NULL as 0, and
            ' Fk_MatriculaHasValue is the only way to tell NULL from a stored 0.
            colvarFkMatricula.ColumnName = "FK_Matricula"
            colvarFkMatricula.DataType = DbType.Int32
            colvarFkMatricula.MaxLength = 0
            colvarFkMatricula.AutoIncrement = False
            ' IsNullable is True here and on every column after the key, which is why each
            ' non-string property from Fk_Matricula onward has a HasValue companion.
            colvarFkMatricula.IsNullable = True
            colvarFkMatricula.IsPrimaryKey = False
            colvarFkMatricula.IsForeignKey = False
            colvarFkMatricula.IsReadOnly = False
            schema.Columns.Add(colvarFkMatricula)

            Dim colvarTransita As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 2, Boolean and nullable; NULL reads as False through Transita, so
            ' TransitaHasValue has to be checked before treating False as a stored answer.
            colvarTransita.ColumnName = "Transita"
            colvarTransita.DataType = DbType.Boolean
            colvarTransita.MaxLength = 0
            colvarTransita.AutoIncrement = False
            colvarTransita.IsNullable = True
            colvarTransita.IsPrimaryKey = False
            colvarTransita.IsForeignKey = False
            colvarTransita.IsReadOnly = False
            schema.Columns.Add(colvarTransita)

            Dim colvarFkEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 3; the column name keeps the FK_ prefix while the property and Columns field
            ' are spelled Fk_EncarregadoEducacao, and it is the Columns string that must match
            ' this name.
            colvarFkEncarregadoEducacao.ColumnName = "FK_EncarregadoEducacao"
            colvarFkEncarregadoEducacao.DataType = DbType.Int32
            colvarFkEncarregadoEducacao.MaxLength = 0
            colvarFkEncarregadoEducacao.AutoIncrement = False
            colvarFkEncarregadoEducacao.IsNullable = True
            colvarFkEncarregadoEducacao.IsPrimaryKey = False
            colvarFkEncarregadoEducacao.IsForeignKey = False
            colvarFkEncarregadoEducacao.IsReadOnly = False
            schema.Columns.Add(colvarFkEncarregadoEducacao)

            Dim colvarNomeEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 4, a string column; strings get no substitute value and no HasValue pair, so
            ' NomeEE returns what GetColumnValue gives for the column.
            colvarNomeEE.ColumnName = "NomeEE"
            ' AnsiString is the non-Unicode string DbType; with MaxLength 255 the column holds at
            ' most 255 characters.
            colvarNomeEE.DataType = DbType.AnsiString
            colvarNomeEE.MaxLength = 255
            colvarNomeEE.AutoIncrement = False
            colvarNomeEE.IsNullable = True
            colvarNomeEE.IsPrimaryKey = False
            colvarNomeEE.IsForeignKey = False
            colvarNomeEE.IsReadOnly = False
            schema.Columns.Add(colvarNomeEE)

            Dim colvarMorada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 5, another AnsiString capped at 255 characters, read and written straight
            ' through the Morada property.
            colvarMorada.ColumnName = "Morada"
            colvarMorada.DataType = DbType.AnsiString
            colvarMorada.MaxLength = 255
            colvarMorada.AutoIncrement = False
            colvarMorada.IsNullable = True
            colvarMorada.IsPrimaryKey = False
            colvarMorada.IsForeignKey = False
            colvarMorada.IsReadOnly = False
            schema.Columns.Add(colvarMorada)

            Dim colvarIDCodigoPostal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 6, Int32 and nullable, read as 0 when NULL through IDCodigoPostal.
            colvarIDCodigoPostal.ColumnName = "IDCodigoPostal"
            colvarIDCodigoPostal.DataType = DbType.Int32
            colvarIDCodigoPostal.MaxLength = 0
            colvarIDCodigoPostal.AutoIncrement = False
            colvarIDCodigoPostal.IsNullable = True
            colvarIDCodigoPostal.IsPrimaryKey = False
            colvarIDCodigoPostal.IsForeignKey = False
            colvarIDCodigoPostal.IsReadOnly = False
            schema.Columns.Add(colvarIDCodigoPostal)

            Dim colvarTelefone As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 7, AnsiString of up to 255 characters with no null handling in its property.
            colvarTelefone.ColumnName = "Telefone"
            colvarTelefone.DataType = DbType.AnsiString
            colvarTelefone.MaxLength = 255
            colvarTelefone.AutoIncrement = False
            colvarTelefone.IsNullable = True
            colvarTelefone.IsPrimaryKey = False
            colvarTelefone.IsForeignKey = False
            colvarTelefone.IsReadOnly = False
            schema.Columns.Add(colvarTelefone)

            Dim colvarEMR_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 8; the schema spells it EMR_Unused while the property and Columns field use
            ' Emr_Unused, and the Columns string carries the schema spelling so lookups match.
            colvarEMR_Unused.ColumnName = "EMR_Unused"
            ' Boolean and nullable, so the Emr_Unused property reads NULL as False.
            colvarEMR_Unused.DataType = DbType.Boolean
            colvarEMR_Unused.MaxLength = 0
            colvarEMR_Unused.AutoIncrement = False
            colvarEMR_Unused.IsNullable = True
            colvarEMR_Unused.IsPrimaryKey = False
            colvarEMR_Unused.IsForeignKey = False
            colvarEMR_Unused.IsReadOnly = False
            schema.Columns.Add(colvarEMR_Unused)

            Dim colvarEMRDesc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 9, one of the two 50-character strings, the other being AreaCurricularDesc at
            ' index 13; every other string column is capped at 255 except Observacoes.
            colvarEMRDesc.ColumnName = "EMRDesc"
            colvarEMRDesc.DataType = DbType.AnsiString
            colvarEMRDesc.MaxLength = 50
            colvarEMRDesc.AutoIncrement = False
            colvarEMRDesc.IsNullable = True
            colvarEMRDesc.IsPrimaryKey = False
            colvarEMRDesc.IsForeignKey = False
            colvarEMRDesc.IsReadOnly = False
            schema.Columns.Add(colvarEMRDesc)

            Dim colvarLEI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 10; the schema name LEI maps to the Lei property and to Columns.Lei, whose
            ' string value keeps the upper-case spelling.
            colvarLEI.ColumnName = "LEI"
            colvarLEI.DataType = DbType.Int32
            colvarLEI.MaxLength = 0
            colvarLEI.AutoIncrement = False
            colvarLEI.IsNullable = True
            colvarLEI.IsPrimaryKey = False
            colvarLEI.IsForeignKey = False
            colvarLEI.IsReadOnly = False
            schema.Columns.Add(colvarLEI)

            Dim colvarLEII As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 11, named LEII in the schema and Leii in the property; Int32, with NULL read
            ' as 0.
            colvarLEII.ColumnName = "LEII"
            colvarLEII.DataType = DbType.Int32
            colvarLEII.MaxLength = 0
            colvarLEII.AutoIncrement = False
            colvarLEII.IsNullable = True
            colvarLEII.IsPrimaryKey = False
            colvarLEII.IsForeignKey = False
            colvarLEII.IsReadOnly = False
            schema.Columns.Add(colvarLEII)

            Dim colvarIDAreaCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 12, Int32 and nullable, exposed as IDAreaCurricular with a 0 substitute for
            ' NULL.
            colvarIDAreaCurricular.ColumnName = "IDAreaCurricular"
            colvarIDAreaCurricular.DataType = DbType.Int32
            colvarIDAreaCurricular.MaxLength = 0
            colvarIDAreaCurricular.AutoIncrement = False
            colvarIDAreaCurricular.IsNullable = True
            colvarIDAreaCurricular.IsPrimaryKey = False
            colvarIDAreaCurricular.IsForeignKey = False
            colvarIDAreaCurricular.IsReadOnly = False
            schema.Columns.Add(colvarIDAreaCurricular)

            Dim colvarAreaCurricularDesc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAreaCurricularDesc.ColumnName = "AreaCurricularDesc"
            colvarAreaCurricularDesc.DataType = DbType.AnsiString
            ' Capped at 50 like EMRDesc, a fifth of the 255 used by most strings here.
            colvarAreaCurricularDesc.MaxLength = 50
            colvarAreaCurricularDesc.AutoIncrement = False
            colvarAreaCurricularDesc.IsNullable = True
            colvarAreaCurricularDesc.IsPrimaryKey = False
            colvarAreaCurricularDesc.IsForeignKey = False
            colvarAreaCurricularDesc.IsReadOnly = False
            schema.Columns.Add(colvarAreaCurricularDesc)

            Dim colvarMudarEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 14, Boolean and nullable; MudarEscola reads NULL as False.
            colvarMudarEscola.ColumnName = "MudarEscola"
            colvarMudarEscola.DataType = DbType.Boolean
            colvarMudarEscola.MaxLength = 0
            colvarMudarEscola.AutoIncrement = False
            colvarMudarEscola.IsNullable = True
            colvarMudarEscola.IsPrimaryKey = False
            colvarMudarEscola.IsForeignKey = False
            colvarMudarEscola.IsReadOnly = False
            schema.Columns.Add(colvarMudarEscola)

            Dim colvarMudarEscola1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 15; the string columns MudarEscola1 to MudarEscola5 are not contiguous,
            ' sitting at 15, 16, 25, 26 and 37, so their accessors cannot be found by offset from
            ' one another.
            colvarMudarEscola1.ColumnName = "MudarEscola1"
            colvarMudarEscola1.DataType = DbType.AnsiString
            colvarMudarEscola1.MaxLength = 255
            colvarMudarEscola1.AutoIncrement = False
            colvarMudarEscola1.IsNullable = True
            colvarMudarEscola1.IsPrimaryKey = False
            colvarMudarEscola1.IsForeignKey = False
            colvarMudarEscola1.IsReadOnly = False
            schema.Columns.Add(colvarMudarEscola1)

            Dim colvarMudarEscola2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 16, AnsiString of up to 255 characters.
            colvarMudarEscola2.ColumnName = "MudarEscola2"
            colvarMudarEscola2.DataType = DbType.AnsiString
            colvarMudarEscola2.MaxLength = 255
            colvarMudarEscola2.AutoIncrement = False
            colvarMudarEscola2.IsNullable = True
            colvarMudarEscola2.IsPrimaryKey = False
            colvarMudarEscola2.IsForeignKey = False
            colvarMudarEscola2.IsReadOnly = False
            schema.Columns.Add(colvarMudarEscola2)

            Dim colvarIDEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 17, Int32 and nullable; IDEscola reads NULL as 0.
            colvarIDEscola.ColumnName = "IDEscola"
            colvarIDEscola.DataType = DbType.Int32
            colvarIDEscola.MaxLength = 0
            colvarIDEscola.AutoIncrement = False
            colvarIDEscola.IsNullable = True
            colvarIDEscola.IsPrimaryKey = False
            colvarIDEscola.IsForeignKey = False
            colvarIDEscola.IsReadOnly = False
            schema.Columns.Add(colvarIDEscola)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 18, Int32 and nullable; AnoLectivo reads NULL as 0, so a missing value and a
            ' stored 0 look the same without AnoLectivoHasValue.
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivo)

            Dim colvarAnoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 19, Int32 and nullable, read as 0 when NULL.
            colvarAnoTurma.ColumnName = "AnoTurma"
            colvarAnoTurma.DataType = DbType.Int32
            colvarAnoTurma.MaxLength = 0
            colvarAnoTurma.AutoIncrement = False
            colvarAnoTurma.IsNullable = True
            colvarAnoTurma.IsPrimaryKey = False
            colvarAnoTurma.IsForeignKey = False
            colvarAnoTurma.IsReadOnly = False
            schema.Columns.Add(colvarAnoTurma)

            Dim colvarTipoEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 20, Int32 and nullable, read as 0 when NULL through TipoEE.
            colvarTipoEE.ColumnName = "TipoEE"
            colvarTipoEE.DataType = DbType.Int32
            colvarTipoEE.MaxLength = 0
            colvarTipoEE.AutoIncrement = False
            colvarTipoEE.IsNullable = True
            colvarTipoEE.IsPrimaryKey = False
            colvarTipoEE.IsForeignKey = False
            colvarTipoEE.IsReadOnly = False
            schema.Columns.Add(colvarTipoEE)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 21, DateTime and nullable; unlike the numeric columns its substitute for NULL
            ' is the fixed New DateTime(1900, 1, 1) value rather than a zero.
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
            ' Index 22, an ordinary 255-character string; Insert and Update both write it from the
            ' caller's varCreatedBy argument.
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 23, DateTime and nullable, with the same 1900 substitute as CreatedOn.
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
            ' Index 24, AnsiString of up to 255 characters, written from varModifiedBy by both
            ' shared helpers.
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarMudarEscola3 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 25; MudarEscola3 follows ModifiedBy rather than MudarEscola2, so the numbering
            ' of the MudarEscola accessors jumps from 16 to 25 here.
            colvarMudarEscola3.ColumnName = "MudarEscola3"
            colvarMudarEscola3.DataType = DbType.AnsiString
            colvarMudarEscola3.MaxLength = 255
            colvarMudarEscola3.AutoIncrement = False
            colvarMudarEscola3.IsNullable = True
            colvarMudarEscola3.IsPrimaryKey = False
            colvarMudarEscola3.IsForeignKey = False
            colvarMudarEscola3.IsReadOnly = False
            schema.Columns.Add(colvarMudarEscola3)

            Dim colvarMudarEscola4 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 26, AnsiString of 255.
            colvarMudarEscola4.ColumnName = "MudarEscola4"
            colvarMudarEscola4.DataType = DbType.AnsiString
            colvarMudarEscola4.MaxLength = 255
            colvarMudarEscola4.AutoIncrement = False
            colvarMudarEscola4.IsNullable = True
            colvarMudarEscola4.IsPrimaryKey = False
            colvarMudarEscola4.IsForeignKey = False
            colvarMudarEscola4.IsReadOnly = False
            schema.Columns.Add(colvarMudarEscola4)

            Dim colvarIdOfertaComplementar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 27, Int32 and nullable, read as 0 when NULL.
            colvarIdOfertaComplementar.ColumnName = "IdOfertaComplementar"
            colvarIdOfertaComplementar.DataType = DbType.Int32
            colvarIdOfertaComplementar.MaxLength = 0
            colvarIdOfertaComplementar.AutoIncrement = False
            colvarIdOfertaComplementar.IsNullable = True
            colvarIdOfertaComplementar.IsPrimaryKey = False
            colvarIdOfertaComplementar.IsForeignKey = False
            colvarIdOfertaComplementar.IsReadOnly = False
            schema.Columns.Add(colvarIdOfertaComplementar)

            Dim colvarTemIrmaosNasEscolasPretendidas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 28, Boolean and nullable; NULL reads as False.
            colvarTemIrmaosNasEscolasPretendidas.ColumnName = "TemIrmaosNasEscolasPretendidas"
            colvarTemIrmaosNasEscolasPretendidas.DataType = DbType.Boolean
            colvarTemIrmaosNasEscolasPretendidas.MaxLength = 0
            colvarTemIrmaosNasEscolasPretendidas.AutoIncrement = False
            colvarTemIrmaosNasEscolasPretendidas.IsNullable = True
            colvarTemIrmaosNasEscolasPretendidas.IsPrimaryKey = False
            colvarTemIrmaosNasEscolasPretendidas.IsForeignKey = False
            colvarTemIrmaosNasEscolasPretendidas.IsReadOnly = False
            schema.Columns.Add(colvarTemIrmaosNasEscolasPretendidas)

            Dim colvarNomeEscolaIrmaoFrequenta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 29, AnsiString of up to 255 characters.
            colvarNomeEscolaIrmaoFrequenta.ColumnName = "NomeEscolaIrmaoFrequenta"
            colvarNomeEscolaIrmaoFrequenta.DataType = DbType.AnsiString
            colvarNomeEscolaIrmaoFrequenta.MaxLength = 255
            colvarNomeEscolaIrmaoFrequenta.AutoIncrement = False
            colvarNomeEscolaIrmaoFrequenta.IsNullable = True
            colvarNomeEscolaIrmaoFrequenta.IsPrimaryKey = False
            colvarNomeEscolaIrmaoFrequenta.IsForeignKey = False
            colvarNomeEscolaIrmaoFrequenta.IsReadOnly = False
            schema.Columns.Add(colvarNomeEscolaIrmaoFrequenta)

            Dim colvarNomeIrmao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 30, AnsiString of 255.
            colvarNomeIrmao.ColumnName = "NomeIrmao"
            colvarNomeIrmao.DataType = DbType.AnsiString
            colvarNomeIrmao.MaxLength = 255
            colvarNomeIrmao.AutoIncrement = False
            colvarNomeIrmao.IsNullable = True
            colvarNomeIrmao.IsPrimaryKey = False
            colvarNomeIrmao.IsForeignKey = False
            colvarNomeIrmao.IsReadOnly = False
            schema.Columns.Add(colvarNomeIrmao)

            Dim colvarAnoEscolaridadeIrmao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 31; declared AnsiString of 255, so its property is a String and values are
            ' stored as text with no numeric conversion.
            colvarAnoEscolaridadeIrmao.ColumnName = "AnoEscolaridadeIrmao"
            colvarAnoEscolaridadeIrmao.DataType = DbType.AnsiString
            colvarAnoEscolaridadeIrmao.MaxLength = 255
            colvarAnoEscolaridadeIrmao.AutoIncrement = False
            colvarAnoEscolaridadeIrmao.IsNullable = True
            colvarAnoEscolaridadeIrmao.IsPrimaryKey = False
            colvarAnoEscolaridadeIrmao.IsForeignKey = False
            colvarAnoEscolaridadeIrmao.IsReadOnly = False
            schema.Columns.Add(colvarAnoEscolaridadeIrmao)

            Dim colvarIdadeIrmao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 32, likewise an AnsiString of 255 with a String property rather than an Int32.
            colvarIdadeIrmao.ColumnName = "IdadeIrmao"
            colvarIdadeIrmao.DataType = DbType.AnsiString
            colvarIdadeIrmao.MaxLength = 255
            colvarIdadeIrmao.AutoIncrement = False
            colvarIdadeIrmao.IsNullable = True
            colvarIdadeIrmao.IsPrimaryKey = False
            colvarIdadeIrmao.IsForeignKey = False
            colvarIdadeIrmao.IsReadOnly = False
            schema.Columns.Add(colvarIdadeIrmao)

            Dim colvarLEIEscolaPretendida As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 33, Int32 and nullable, read as 0 when NULL.
            colvarLEIEscolaPretendida.ColumnName = "LEIEscolaPretendida"
            colvarLEIEscolaPretendida.DataType = DbType.Int32
            colvarLEIEscolaPretendida.MaxLength = 0
            colvarLEIEscolaPretendida.AutoIncrement = False
            colvarLEIEscolaPretendida.IsNullable = True
            colvarLEIEscolaPretendida.IsPrimaryKey = False
            colvarLEIEscolaPretendida.IsForeignKey = False
            colvarLEIEscolaPretendida.IsReadOnly = False
            schema.Columns.Add(colvarLEIEscolaPretendida)

            Dim colvarLEIIEscolaPretendida As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 34, Int32 and nullable, read as 0 when NULL.
            colvarLEIIEscolaPretendida.ColumnName = "LEIIEscolaPretendida"
            colvarLEIIEscolaPretendida.DataType = DbType.Int32
            colvarLEIIEscolaPretendida.MaxLength = 0
            colvarLEIIEscolaPretendida.AutoIncrement = False
            colvarLEIIEscolaPretendida.IsNullable = True
            colvarLEIIEscolaPretendida.IsPrimaryKey = False
            colvarLEIIEscolaPretendida.IsForeignKey = False
            colvarLEIIEscolaPretendida.IsReadOnly = False
            schema.Columns.Add(colvarLEIIEscolaPretendida)

            Dim colvarMoralNaEscolaPretendida As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 35, Boolean and nullable, read as False when NULL.
            colvarMoralNaEscolaPretendida.ColumnName = "MoralNaEscolaPretendida"
            colvarMoralNaEscolaPretendida.DataType = DbType.Boolean
            colvarMoralNaEscolaPretendida.MaxLength = 0
            colvarMoralNaEscolaPretendida.AutoIncrement = False
            colvarMoralNaEscolaPretendida.IsNullable = True
            colvarMoralNaEscolaPretendida.IsPrimaryKey = False
            colvarMoralNaEscolaPretendida.IsForeignKey = False
            colvarMoralNaEscolaPretendida.IsReadOnly = False
            schema.Columns.Add(colvarMoralNaEscolaPretendida)

            Dim colvarNomeMoralNaEscolaPretendida As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 36, AnsiString of 255.
            colvarNomeMoralNaEscolaPretendida.ColumnName = "NomeMoralNaEscolaPretendida"
            colvarNomeMoralNaEscolaPretendida.DataType = DbType.AnsiString
            colvarNomeMoralNaEscolaPretendida.MaxLength = 255
            colvarNomeMoralNaEscolaPretendida.AutoIncrement = False
            colvarNomeMoralNaEscolaPretendida.IsNullable = True
            colvarNomeMoralNaEscolaPretendida.IsPrimaryKey = False
            colvarNomeMoralNaEscolaPretendida.IsForeignKey = False
            colvarNomeMoralNaEscolaPretendida.IsReadOnly = False
            schema.Columns.Add(colvarNomeMoralNaEscolaPretendida)

            Dim colvarMudarEscola5 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 37, the last MudarEscola string, placed well after MudarEscola4 at 26.
            colvarMudarEscola5.ColumnName = "MudarEscola5"
            colvarMudarEscola5.DataType = DbType.AnsiString
            colvarMudarEscola5.MaxLength = 255
            colvarMudarEscola5.AutoIncrement = False
            colvarMudarEscola5.IsNullable = True
            colvarMudarEscola5.IsPrimaryKey = False
            colvarMudarEscola5.IsForeignKey = False
            colvarMudarEscola5.IsReadOnly = False
            schema.Columns.Add(colvarMudarEscola5)

            Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 38.
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.AnsiString
            ' The only column with length -1; all the other string columns are capped at 255 or
            ' 50.
            colvarObservacoes.MaxLength = -1
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False
            schema.Columns.Add(colvarObservacoes)

            Dim colvarEMRStatus As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 39, Int32 and nullable; EMRStatus reads NULL as 0.
            colvarEMRStatus.ColumnName = "EMRStatus"
            colvarEMRStatus.DataType = DbType.Int32
            colvarEMRStatus.MaxLength = 0
            colvarEMRStatus.AutoIncrement = False
            colvarEMRStatus.IsNullable = True
            colvarEMRStatus.IsPrimaryKey = False
            colvarEMRStatus.IsForeignKey = False
            colvarEMRStatus.IsReadOnly = False
            schema.Columns.Add(colvarEMRStatus)

            Dim colvarTelemovel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 40, AnsiString of 255.
            colvarTelemovel.ColumnName = "Telemovel"
            colvarTelemovel.DataType = DbType.AnsiString
            colvarTelemovel.MaxLength = 255
            colvarTelemovel.AutoIncrement = False
            colvarTelemovel.IsNullable = True
            colvarTelemovel.IsPrimaryKey = False
            colvarTelemovel.IsForeignKey = False
            colvarTelemovel.IsReadOnly = False
            schema.Columns.Add(colvarTelemovel)

            Dim colvarIdTipoIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 41, Int32 and nullable, read as 0 when NULL.
            colvarIdTipoIdentificacao.ColumnName = "IdTipoIdentificacao"
            colvarIdTipoIdentificacao.DataType = DbType.Int32
            colvarIdTipoIdentificacao.MaxLength = 0
            colvarIdTipoIdentificacao.AutoIncrement = False
            colvarIdTipoIdentificacao.IsNullable = True
            colvarIdTipoIdentificacao.IsPrimaryKey = False
            colvarIdTipoIdentificacao.IsForeignKey = False
            colvarIdTipoIdentificacao.IsReadOnly = False
            schema.Columns.Add(colvarIdTipoIdentificacao)

            Dim colvarNumIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 42, declared as a 255-character string, so values with letters or leading
            ' zeros are kept as text.
            colvarNumIdentificacao.ColumnName = "NumIdentificacao"
            colvarNumIdentificacao.DataType = DbType.AnsiString
            colvarNumIdentificacao.MaxLength = 255
            colvarNumIdentificacao.AutoIncrement = False
            colvarNumIdentificacao.IsNullable = True
            colvarNumIdentificacao.IsPrimaryKey = False
            colvarNumIdentificacao.IsForeignKey = False
            colvarNumIdentificacao.IsReadOnly = False
            schema.Columns.Add(colvarNumIdentificacao)

            Dim colvarDataNascimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 43, DateTime and nullable with the 1900 substitute, the same as CreatedOn and
            ' ModifiedOn.
            colvarDataNascimento.ColumnName = "DataNascimento"
            colvarDataNascimento.DataType = DbType.DateTime
            colvarDataNascimento.MaxLength = 0
            colvarDataNascimento.AutoIncrement = False
            colvarDataNascimento.IsNullable = True
            colvarDataNascimento.IsPrimaryKey = False
            colvarDataNascimento.IsForeignKey = False
            colvarDataNascimento.IsReadOnly = False
            schema.Columns.Add(colvarDataNascimento)

            Dim colvarSexo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 44 and the last Add; SexoColumn's hard-coded 44 depends on this column staying
            ' last.
            colvarSexo.ColumnName = "Sexo"
            colvarSexo.DataType = DbType.AnsiString
            colvarSexo.MaxLength = 255
            colvarSexo.AutoIncrement = False
            colvarSexo.IsNullable = True
            colvarSexo.IsPrimaryKey = False
            colvarSexo.IsForeignKey = False
            colvarSexo.IsReadOnly = False
            schema.Columns.Add(colvarSexo)


            ' Assigned only after all 45 columns are added, so once BaseSchema is set Schema
            ' returns the complete list.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_RenovacaoMatricula", schema)
        End If
    End Sub

    ''' <summary>
    ''' Going through Schema means a query can be built before any instance exists, since the schema
    ''' is created on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The XML attribute names mirror the property names, not the database names, so the key is
    ''' written as Pk_RenovacaoMatricula and index 10 as Lei rather than LEI.
    ''' </summary>
    <XmlAttribute("Pk_RenovacaoMatricula")> _
    Public Property Pk_RenovacaoMatricula() As Integer
        Get
            ' Read without Nullable because the key column is declared not nullable; a new record
            ' has no database-assigned value here until it is saved.
            Return GetColumnValue(Of Integer)(Columns.Pk_RenovacaoMatricula)
        End Get
        Set(ByVal value As Integer)
            ' Setting the key matters for Update, which relies on it to choose the row to write.
            SetColumnValue(Columns.Pk_RenovacaoMatricula, value)
        End Set
    End Property
    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
            ' The column is read as Nullable so NULL can be detected and replaced; for example
            ' FK_Matricula NULL and FK_Matricula 0 both come back as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' This Integer setter can never store NULL; clearing the column goes through
            ' Fk_MatriculaHasValue = False.
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of XML, so a serialized record carries only the substitute: a
    ''' NULL FK_Matricula is written as Fk_Matricula="0", and deserializing sets a real 0, after
    ''' which the flag reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue() As Boolean
        Get
            ' True whenever the column holds any value, including 0.
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            ' False clears the column to Nothing whatever it held; True only acts when the column
            ' is currently null, seeding 0, so an existing value such as 7 is left alone.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Matricula, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.Fk_Matricula, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("Transita")> _
    Public Property Transita() As Boolean
        Get
            ' A NULL Transita reads as False, the Boolean counterpart of the 0 substitute used by
            ' the Int32 columns.
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)
            If (Not varnullable.HasValue) Then
                Return False
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Transita, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TransitaHasValue() As Boolean
        Get
            ' Distinguishes a stored False from NULL, which the Transita getter cannot do.
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)
            If (Not value) Then
                SetColumnValue(Columns.Transita, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' CType(0, Boolean) is False, so setting TransitaHasValue to True on a NULL column
                ' stores False, and setting it to False again clears it to Nothing.
                SetColumnValue(Columns.Transita, CType(0, Boolean))
            End If
        End Set
    End Property
    <XmlAttribute("Fk_EncarregadoEducacao")> _
    Public Property Fk_EncarregadoEducacao() As Integer
        Get
            ' FK_EncarregadoEducacao NULL reads as 0, the same as a stored 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEducacao)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_EncarregadoEducacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EncarregadoEducacaoHasValue() As Boolean
        Get
            ' Compares the nullable read against Nothing, so any stored number, zero included,
            ' gives True.
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEducacao) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EncarregadoEducacao)
            If (Not value) Then
                ' Clearing writes Nothing, the only path in this class that makes
                ' FK_EncarregadoEducacao NULL again.
                SetColumnValue(Columns.Fk_EncarregadoEducacao, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.Fk_EncarregadoEducacao, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("NomeEE")> _
    Public Property NomeEE() As String
        Get
            ' String columns get no substitute and no HasValue flag; the getter returns
            ' GetColumnValue's result for the column as it is.
            Return GetColumnValue(Of String)(Columns.NomeEE)
        End Get
        Set(ByVal value As String)
            ' The schema caps NomeEE at 255 characters; this setter does no length check of its
            ' own.
            SetColumnValue(Columns.NomeEE, value)
        End Set
    End Property
    <XmlAttribute("Morada")> _
    Public Property Morada() As String
        Get
            Return GetColumnValue(Of String)(Columns.Morada)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada, value)
        End Set
    End Property
    <XmlAttribute("IDCodigoPostal")> _
    Public Property IDCodigoPostal() As Integer
        Get
            ' NULL IDCodigoPostal reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDCodigoPostal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IDCodigoPostalHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodigoPostal)
            If (Not value) Then
                ' False clears IDCodigoPostal to Nothing; True on a NULL column seeds 0 and leaves
                ' a non-null value untouched.
                SetColumnValue(Columns.IDCodigoPostal, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.IDCodigoPostal, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("Telefone")> _
    Public Property Telefone() As String
        Get
            ' Passed straight through, with no null substitute.
            Return GetColumnValue(Of String)(Columns.Telefone)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone, value)
        End Set
    End Property
    <XmlAttribute("Emr_Unused")> _
    Public Property Emr_Unused() As Boolean
        Get
            ' NULL reads as False, so Emr_Unused alone cannot separate an unset column from a
            ' stored False.
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Emr_Unused)
            If (Not varnullable.HasValue) Then
                Return False
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Emr_Unused, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Emr_UnusedHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Emr_Unused) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Emr_Unused)
            If (Not value) Then
                SetColumnValue(Columns.Emr_Unused, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds False, which is what CType(0, Boolean) yields, only when the column was
                ' null.
                SetColumnValue(Columns.Emr_Unused, CType(0, Boolean))
            End If
        End Set
    End Property
    <XmlAttribute("EMRDesc")> _
    Public Property EMRDesc() As String
        Get
            ' No length check here; the schema caps EMRDesc at 50 characters.
            Return GetColumnValue(Of String)(Columns.EMRDesc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EMRDesc, value)
        End Set
    End Property
    <XmlAttribute("Lei")> _
    Public Property Lei() As Integer
        Get
            ' NULL LEI reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Lei)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Lei, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property LeiHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Lei) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Lei)
            If (Not value) Then
                SetColumnValue(Columns.Lei, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Example: with LEI NULL, setting LeiHasValue to True stores 0; Lei then reads 0
                ' and LeiHasValue reads True, whereas before both would have read 0 and False.
                SetColumnValue(Columns.Lei, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("Leii")> _
    Public Property Leii() As Integer
        Get
            ' NULL LEII reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Leii)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Leii, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property LeiiHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Leii) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Leii)
            If (Not value) Then
                ' False clears LEII to Nothing regardless of its current value.
                SetColumnValue(Columns.Leii, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.Leii, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("IDAreaCurricular")> _
    Public Property IDAreaCurricular() As Integer
        Get
            ' NULL IDAreaCurricular reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDAreaCurricular)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDAreaCurricular, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IDAreaCurricularHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDAreaCurricular) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDAreaCurricular)
            If (Not value) Then
                SetColumnValue(Columns.IDAreaCurricular, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds 0 only when the column was null; a stored value survives a True
                ' assignment.
                SetColumnValue(Columns.IDAreaCurricular, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("AreaCurricularDesc")> _
    Public Property AreaCurricularDesc() As String
        Get
            ' No length check here; the schema caps AreaCurricularDesc at 50 characters.
            Return GetColumnValue(Of String)(Columns.AreaCurricularDesc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AreaCurricularDesc, value)
        End Set
    End Property
    <XmlAttribute("MudarEscola")> _
    Public Property MudarEscola() As Boolean
        Get
            ' NULL MudarEscola reads as False.
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MudarEscola)
            If (Not varnullable.HasValue) Then
                Return False
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.MudarEscola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MudarEscolaHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.MudarEscola) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MudarEscola)
            If (Not value) Then
                SetColumnValue(Columns.MudarEscola, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' True on a NULL column stores False; True on a stored True keeps True.
                SetColumnValue(Columns.MudarEscola, CType(0, Boolean))
            End If
        End Set
    End Property
    <XmlAttribute("MudarEscola1")> _
    Public Property MudarEscola1() As String
        Get
            ' Plain string pass-through, like MudarEscola2 through MudarEscola5.
            Return GetColumnValue(Of String)(Columns.MudarEscola1)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola1, value)
        End Set
    End Property
    <XmlAttribute("MudarEscola2")> _
    Public Property MudarEscola2() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola2)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola2, value)
        End Set
    End Property
    <XmlAttribute("IDEscola")> _
    Public Property IDEscola() As Integer
        Get
            ' NULL IDEscola reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscola)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDEscola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IDEscolaHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscola) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscola)
            If (Not value) Then
                SetColumnValue(Columns.IDEscola, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds 0 only when IDEscola was null.
                SetColumnValue(Columns.IDEscola, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            ' NULL AnoLectivo reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If (Not value) Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds 0 only when AnoLectivo was null; an existing value is kept.
                SetColumnValue(Columns.AnoLectivo, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("AnoTurma")> _
    Public Property AnoTurma() As Integer
        Get
            ' NULL AnoTurma reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoTurma)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoTurma, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoTurmaHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoTurma) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoTurma)
            If (Not value) Then
                SetColumnValue(Columns.AnoTurma, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.AnoTurma, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("TipoEE")> _
    Public Property TipoEE() As Integer
        Get
            ' NULL TipoEE reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEE)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoEE, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoEEHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEE) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEE)
            If (Not value) Then
                SetColumnValue(Columns.TipoEE, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds 0 only when TipoEE was null.
                SetColumnValue(Columns.TipoEE, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim varnullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not varnullable.HasValue) Then
                ' A NULL CreatedOn reads as New DateTime(1900, 1, 1), so that value cannot be told
                ' apart from NULL without CreatedOnHasValue.
                Return New DateTime(1900, 1, 1)
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds the same 1900 value the getter substitutes, so after setting
                ' CreatedOnHasValue to True on a NULL column CreatedOn returns the same date as
                ' before, but the column is no longer null.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Plain string pass-through with no null substitute.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim varnullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not varnullable.HasValue) Then
                ' NULL ModifiedOn reads as the same 1900 substitute used for CreatedOn.
                Return New DateTime(1900, 1, 1)
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds the 1900 value only when ModifiedOn was null.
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
    <XmlAttribute("MudarEscola3")> _
    Public Property MudarEscola3() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola3)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola3, value)
        End Set
    End Property
    <XmlAttribute("MudarEscola4")> _
    Public Property MudarEscola4() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola4)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola4, value)
        End Set
    End Property
    <XmlAttribute("IdOfertaComplementar")> _
    Public Property IdOfertaComplementar() As Integer
        Get
            ' NULL IdOfertaComplementar reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdOfertaComplementar)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IdOfertaComplementar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IdOfertaComplementarHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.IdOfertaComplementar) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdOfertaComplementar)
            If (Not value) Then
                SetColumnValue(Columns.IdOfertaComplementar, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds 0 only when the column was null.
                SetColumnValue(Columns.IdOfertaComplementar, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("TemIrmaosNasEscolasPretendidas")> _
    Public Property TemIrmaosNasEscolasPretendidas() As Boolean
        Get
            ' NULL reads as False.
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TemIrmaosNasEscolasPretendidas)
            If (Not varnullable.HasValue) Then
                Return False
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TemIrmaosNasEscolasPretendidasHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.TemIrmaosNasEscolasPretendidas) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TemIrmaosNasEscolasPretendidas)
            If (Not value) Then
                SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' True on a NULL column stores False, the Boolean form of 0.
                SetColumnValue(Columns.TemIrmaosNasEscolasPretendidas, CType(0, Boolean))
            End If
        End Set
    End Property
    <XmlAttribute("NomeEscolaIrmaoFrequenta")> _
    Public Property NomeEscolaIrmaoFrequenta() As String
        Get
            ' Plain string pass-through, as are NomeIrmao, AnoEscolaridadeIrmao and IdadeIrmao
            ' below.
            Return GetColumnValue(Of String)(Columns.NomeEscolaIrmaoFrequenta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscolaIrmaoFrequenta, value)
        End Set
    End Property
    <XmlAttribute("NomeIrmao")> _
    Public Property NomeIrmao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeIrmao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeIrmao, value)
        End Set
    End Property
    <XmlAttribute("AnoEscolaridadeIrmao")> _
    Public Property AnoEscolaridadeIrmao() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoEscolaridadeIrmao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoEscolaridadeIrmao, value)
        End Set
    End Property
    <XmlAttribute("IdadeIrmao")> _
    Public Property IdadeIrmao() As String
        Get
            Return GetColumnValue(Of String)(Columns.IdadeIrmao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.IdadeIrmao, value)
        End Set
    End Property
    <XmlAttribute("LEIEscolaPretendida")> _
    Public Property LEIEscolaPretendida() As Integer
        Get
            ' NULL LEIEscolaPretendida reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.LEIEscolaPretendida)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.LEIEscolaPretendida, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property LEIEscolaPretendidaHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.LEIEscolaPretendida) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.LEIEscolaPretendida)
            If (Not value) Then
                SetColumnValue(Columns.LEIEscolaPretendida, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.LEIEscolaPretendida, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("LEIIEscolaPretendida")> _
    Public Property LEIIEscolaPretendida() As Integer
        Get
            ' NULL LEIIEscolaPretendida reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.LEIIEscolaPretendida)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.LEIIEscolaPretendida, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property LEIIEscolaPretendidaHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.LEIIEscolaPretendida) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.LEIIEscolaPretendida)
            If (Not value) Then
                SetColumnValue(Columns.LEIIEscolaPretendida, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.LEIIEscolaPretendida, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("MoralNaEscolaPretendida")> _
    Public Property MoralNaEscolaPretendida() As Boolean
        Get
            ' NULL MoralNaEscolaPretendida reads as False.
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MoralNaEscolaPretendida)
            If (Not varnullable.HasValue) Then
                Return False
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.MoralNaEscolaPretendida, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MoralNaEscolaPretendidaHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.MoralNaEscolaPretendida) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MoralNaEscolaPretendida)
            If (Not value) Then
                SetColumnValue(Columns.MoralNaEscolaPretendida, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds False only when the column was null.
                SetColumnValue(Columns.MoralNaEscolaPretendida, CType(0, Boolean))
            End If
        End Set
    End Property
    <XmlAttribute("NomeMoralNaEscolaPretendida")> _
    Public Property NomeMoralNaEscolaPretendida() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeMoralNaEscolaPretendida)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeMoralNaEscolaPretendida, value)
        End Set
    End Property
    <XmlAttribute("MudarEscola5")> _
    Public Property MudarEscola5() As String
        Get
            Return GetColumnValue(Of String)(Columns.MudarEscola5)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MudarEscola5, value)
        End Set
    End Property
    <XmlAttribute("Observacoes")> _
    Public Property Observacoes() As String
        Get
            ' The only column declared with length -1; the property itself does no length
            ' handling.
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property
    <XmlAttribute("EMRStatus")> _
    Public Property EMRStatus() As Integer
        Get
            ' NULL EMRStatus reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EMRStatus)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.EMRStatus, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EMRStatusHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.EMRStatus) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EMRStatus)
            If (Not value) Then
                SetColumnValue(Columns.EMRStatus, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds 0 only when EMRStatus was null.
                SetColumnValue(Columns.EMRStatus, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("Telemovel")> _
    Public Property Telemovel() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telemovel)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telemovel, value)
        End Set
    End Property
    <XmlAttribute("IdTipoIdentificacao")> _
    Public Property IdTipoIdentificacao() As Integer
        Get
            ' NULL IdTipoIdentificacao reads as 0.
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdTipoIdentificacao)
            If (Not varnullable.HasValue) Then
                Return 0
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IdTipoIdentificacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IdTipoIdentificacaoHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.IdTipoIdentificacao) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IdTipoIdentificacao)
            If (Not value) Then
                SetColumnValue(Columns.IdTipoIdentificacao, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                SetColumnValue(Columns.IdTipoIdentificacao, CType(0, Integer))
            End If
        End Set
    End Property
    <XmlAttribute("NumIdentificacao")> _
    Public Property NumIdentificacao() As String
        Get
            ' Kept as a String, so any characters in the identification value round-trip as text.
            Return GetColumnValue(Of String)(Columns.NumIdentificacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumIdentificacao, value)
        End Set
    End Property
    <XmlAttribute("DataNascimento")> _
    Public Property DataNascimento() As DateTime
        Get
            ' NULL DataNascimento reads as New DateTime(1900, 1, 1), like the other DateTime
            ' columns.
            Dim varnullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataNascimento)
            If (Not varnullable.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varnullable.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataNascimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataNascimentoHasValue() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataNascimento) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varnullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataNascimento)
            If (Not value) Then
                SetColumnValue(Columns.DataNascimento, Nothing)
            ElseIf (value And Not varnullable.HasValue) Then
                ' Seeds the 1900 value only when DataNascimento was null, matching the getter's
                ' substitute.
                SetColumnValue(Columns.DataNascimento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    <XmlAttribute("Sexo")> _
    Public Property Sexo() As String
        Get
            ' Plain string pass-through for the last column, index 44.
            Return GetColumnValue(Of String)(Columns.Sexo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo, value)
        End Set
    End Property
#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Insert a new RenovacaoMatricula
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Matricula As Integer, ByVal varTransita As Boolean, ByVal varFk_EncarregadoEducacao As Integer, ByVal varNomeEE As String, ByVal varMorada As String, ByVal varIDCodigoPostal As Integer, ByVal varTelefone As String, ByVal varEmr_Unused As Boolean, ByVal varEMRDesc As String, ByVal varLei As Integer, ByVal varLeii As Integer, ByVal varIDAreaCurricular As Integer, ByVal varAreaCurricularDesc As String, ByVal varMudarEscola As Boolean, ByVal varMudarEscola1 As String, ByVal varMudarEscola2 As String, ByVal varIDEscola As Integer, ByVal varAnoLectivo As Integer, ByVal varAnoTurma As Integer, ByVal varTipoEE As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMudarEscola3 As String, ByVal varMudarEscola4 As String, ByVal varIdOfertaComplementar As Integer, ByVal varTemIrmaosNasEscolasPretendidas As Boolean, ByVal varNomeEscolaIrmaoFrequenta As String, ByVal varNomeIrmao As String, ByVal varAnoEscolaridadeIrmao As String, ByVal varIdadeIrmao As String, ByVal varLEIEscolaPretendida As Integer, ByVal varLEIIEscolaPretendida As Integer, ByVal varMoralNaEscolaPretendida As Boolean, ByVal varNomeMoralNaEscolaPretendida As String, ByVal varMudarEscola5 As String, ByVal varObservacoes As String, ByVal varEMRStatus As Integer, ByVal varTelemovel As String, ByVal varIdTipoIdentificacao As Integer, ByVal varNumIdentificacao As String, ByVal varDataNascimento As DateTime, ByVal varSexo As String)
        ' New() applies defaults and marks the record new, so the Save below inserts a row and the
        ' database assigns PK_RenovacaoMatricula; the key is not among the 44 arguments.
        Dim item As New RenovacaoMatricula()

        ' Every nullable column is given a concrete value, so an inserted row has no NULL in the
        ' numeric, Boolean or DateTime columns: passing 0 for varFk_Matricula stores 0, not NULL.
        ' To leave such a column NULL a caller must build the record itself and set the matching
        ' HasValue flag to False.
        item.Fk_Matricula = varFk_Matricula

        item.Transita = varTransita

        item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao

        item.NomeEE = varNomeEE

        item.Morada = varMorada

        item.IDCodigoPostal = varIDCodigoPostal

        item.Telefone = varTelefone

        item.Emr_Unused = varEmr_Unused

        item.EMRDesc = varEMRDesc

        item.Lei = varLei

        item.Leii = varLeii

        item.IDAreaCurricular = varIDAreaCurricular

        item.AreaCurricularDesc = varAreaCurricularDesc

        item.MudarEscola = varMudarEscola

        item.MudarEscola1 = varMudarEscola1

        item.MudarEscola2 = varMudarEscola2

        item.IDEscola = varIDEscola

        item.AnoLectivo = varAnoLectivo

        item.AnoTurma = varAnoTurma

        item.TipoEE = varTipoEE

        ' CreatedOn and ModifiedOn come from the caller; passing a default DateTime stores that
        ' value rather than NULL.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.MudarEscola3 = varMudarEscola3

        item.MudarEscola4 = varMudarEscola4

        item.IdOfertaComplementar = varIdOfertaComplementar

        item.TemIrmaosNasEscolasPretendidas = varTemIrmaosNasEscolasPretendidas

        item.NomeEscolaIrmaoFrequenta = varNomeEscolaIrmaoFrequenta

        item.NomeIrmao = varNomeIrmao

        item.AnoEscolaridadeIrmao = varAnoEscolaridadeIrmao

        item.IdadeIrmao = varIdadeIrmao

        item.LEIEscolaPretendida = varLEIEscolaPretendida

        item.LEIIEscolaPretendida = varLEIIEscolaPretendida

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

        ' Inside a web request the saving user name comes from the request's identity; outside one
        ' it comes from the current thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Save receives only the name string; the item, and with it the key the database
            ' generated, is not returned to the caller.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Update a RenovacaoMatricula
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RenovacaoMatricula As Integer, ByVal varFk_Matricula As Integer, ByVal varTransita As Boolean, ByVal varFk_EncarregadoEducacao As Integer, ByVal varNomeEE As String, ByVal varMorada As String, ByVal varIDCodigoPostal As Integer, ByVal varTelefone As String, ByVal varEmr_Unused As Boolean, ByVal varEMRDesc As String, ByVal varLei As Integer, ByVal varLeii As Integer, ByVal varIDAreaCurricular As Integer, ByVal varAreaCurricularDesc As String, ByVal varMudarEscola As Boolean, ByVal varMudarEscola1 As String, ByVal varMudarEscola2 As String, ByVal varIDEscola As Integer, ByVal varAnoLectivo As Integer, ByVal varAnoTurma As Integer, ByVal varTipoEE As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMudarEscola3 As String, ByVal varMudarEscola4 As String, ByVal varIdOfertaComplementar As Integer, ByVal varTemIrmaosNasEscolasPretendidas As Boolean, ByVal varNomeEscolaIrmaoFrequenta As String, ByVal varNomeIrmao As String, ByVal varAnoEscolaridadeIrmao As String, ByVal varIdadeIrmao As String, ByVal varLEIEscolaPretendida As Integer, ByVal varLEIIEscolaPretendida As Integer, ByVal varMoralNaEscolaPretendida As Boolean, ByVal varNomeMoralNaEscolaPretendida As String, ByVal varMudarEscola5 As String, ByVal varObservacoes As String, ByVal varEMRStatus As Integer, ByVal varTelemovel As String, ByVal varIdTipoIdentificacao As Integer, ByVal varNumIdentificacao As String, ByVal varDataNascimento As DateTime, ByVal varSexo As String)
        ' Starts from a blank new record instead of loading the row, so nothing stored is read
        ' back: every column written comes from the arguments.
        Dim item As New RenovacaoMatricula()

        ' The key is the only argument that decides which row is written.
        item.Pk_RenovacaoMatricula = varPk_RenovacaoMatricula

        ' Each of the 44 non-key columns is assigned, so a caller who wants to keep a stored value
        ' must pass it back in; a 0 here replaces whatever the row held, including NULL.
        item.Fk_Matricula = varFk_Matricula

        item.Transita = varTransita

        item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao

        item.NomeEE = varNomeEE

        item.Morada = varMorada

        item.IDCodigoPostal = varIDCodigoPostal

        item.Telefone = varTelefone

        item.Emr_Unused = varEmr_Unused

        item.EMRDesc = varEMRDesc

        item.Lei = varLei

        item.Leii = varLeii

        item.IDAreaCurricular = varIDAreaCurricular

        item.AreaCurricularDesc = varAreaCurricularDesc

        item.MudarEscola = varMudarEscola

        item.MudarEscola1 = varMudarEscola1

        item.MudarEscola2 = varMudarEscola2

        item.IDEscola = varIDEscola

        item.AnoLectivo = varAnoLectivo

        item.AnoTurma = varAnoTurma

        item.TipoEE = varTipoEE

        ' CreatedOn and CreatedBy are written too, so callers must pass the stored values to keep
        ' them unchanged.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.MudarEscola3 = varMudarEscola3

        item.MudarEscola4 = varMudarEscola4

        item.IdOfertaComplementar = varIdOfertaComplementar

        item.TemIrmaosNasEscolasPretendidas = varTemIrmaosNasEscolasPretendidas

        item.NomeEscolaIrmaoFrequenta = varNomeEscolaIrmaoFrequenta

        item.NomeIrmao = varNomeIrmao

        item.AnoEscolaridadeIrmao = varAnoEscolaridadeIrmao

        item.IdadeIrmao = varIdadeIrmao

        item.LEIEscolaPretendida = varLEIEscolaPretendida

        item.LEIIEscolaPretendida = varLEIIEscolaPretendida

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

        ' Clears the new flag set by the constructor; without this, Save would insert another row
        ' instead of updating the one whose key was set above.
        item.IsNew = False
        ' Same identity choice as Insert: the web request's user when a request is active,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Index 0 matches the first Add in GetTableSchema; each accessor hard-codes its column's
    ''' position, so inserting or reordering an Add shifts every later index.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RenovacaoMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    ''' <summary>
    ''' Reading Schema here builds the schema on demand, so these accessors work before any instance
    ''' exists.
    ''' </summary>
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
    ''' <summary>
    ''' Index 10 is the column named LEI; the accessor, property and Columns field spell it Lei.
    ''' </summary>
    Public Shared ReadOnly Property LeiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    ''' <summary>
    ''' Index 11 is the column named LEII.
    ''' </summary>
    Public Shared ReadOnly Property LeiiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    Public Shared ReadOnly Property IDAreaCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property AreaCurricularDescColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property MudarEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    Public Shared ReadOnly Property MudarEscola1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    Public Shared ReadOnly Property MudarEscola2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    Public Shared ReadOnly Property IDEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    Public Shared ReadOnly Property AnoTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    Public Shared ReadOnly Property TipoEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    ''' <summary>
    ''' Index 21 is CreatedOn, the first DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    ''' <summary>
    ''' Index 25, where the MudarEscola numbering resumes after ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property MudarEscola3Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    Public Shared ReadOnly Property MudarEscola4Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    Public Shared ReadOnly Property IdOfertaComplementarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    Public Shared ReadOnly Property TemIrmaosNasEscolasPretendidasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    Public Shared ReadOnly Property NomeEscolaIrmaoFrequentaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    Public Shared ReadOnly Property NomeIrmaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    Public Shared ReadOnly Property AnoEscolaridadeIrmaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    Public Shared ReadOnly Property IdadeIrmaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property
    Public Shared ReadOnly Property LEIEscolaPretendidaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    Public Shared ReadOnly Property LEIIEscolaPretendidaColumn() As TableSchema.TableColumn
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
    Public Shared ReadOnly Property MudarEscola5Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property
    ''' <summary>
    ''' Index 38, the column declared with length -1.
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
    ''' Index 44 is the last column; adding a column after Sexo in GetTableSchema would need a new
    ''' accessor at 45.
    ''' </summary>
    Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys by GetColumnValue, SetColumnValue and
    ''' LoadByParam; each string must equal the ColumnName given in GetTableSchema, even where the
    ''' field name is spelled differently.
    ''' </summary>
    Public Structure Columns
        Public x As Integer

        ''' <summary>
        ''' The field is Pk_ but the string is PK_, matching the schema; the string, not the field
        ''' name, is what looks up the column.
        ''' </summary>
        Public Shared Pk_RenovacaoMatricula As String = "PK_RenovacaoMatricula"
        ''' <summary>
        ''' String keeps the FK_ prefix used in the schema.
        ''' </summary>
        Public Shared Fk_Matricula As String = "FK_Matricula"
        Public Shared Transita As String = "Transita"
        ''' <summary>
        ''' String keeps the FK_ prefix used in the schema.
        ''' </summary>
        Public Shared Fk_EncarregadoEducacao As String = "FK_EncarregadoEducacao"
        Public Shared NomeEE As String = "NomeEE"
        Public Shared Morada As String = "Morada"
        Public Shared IDCodigoPostal As String = "IDCodigoPostal"
        Public Shared Telefone As String = "Telefone"
        ''' <summary>
        ''' String is EMR_Unused, the schema spelling, though the field is Emr_Unused.
        ''' </summary>
        Public Shared Emr_Unused As String = "EMR_Unused"
        Public Shared EMRDesc As String = "EMRDesc"
        ''' <summary>
        ''' String is LEI, the schema spelling, though the field is Lei.
        ''' </summary>
        Public Shared Lei As String = "LEI"
        ''' <summary>
        ''' String is LEII, the schema spelling, though the field is Leii.
        ''' </summary>
        Public Shared Leii As String = "LEII"
        Public Shared IDAreaCurricular As String = "IDAreaCurricular"
        Public Shared AreaCurricularDesc As String = "AreaCurricularDesc"
        Public Shared MudarEscola As String = "MudarEscola"
        Public Shared MudarEscola1 As String = "MudarEscola1"
        Public Shared MudarEscola2 As String = "MudarEscola2"
        Public Shared IDEscola As String = "IDEscola"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared AnoTurma As String = "AnoTurma"
        Public Shared TipoEE As String = "TipoEE"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared MudarEscola3 As String = "MudarEscola3"
        Public Shared MudarEscola4 As String = "MudarEscola4"
        Public Shared IdOfertaComplementar As String = "IdOfertaComplementar"
        Public Shared TemIrmaosNasEscolasPretendidas As String = "TemIrmaosNasEscolasPretendidas"
        Public Shared NomeEscolaIrmaoFrequenta As String = "NomeEscolaIrmaoFrequenta"
        Public Shared NomeIrmao As String = "NomeIrmao"
        Public Shared AnoEscolaridadeIrmao As String = "AnoEscolaridadeIrmao"
        Public Shared IdadeIrmao As String = "IdadeIrmao"
        Public Shared LEIEscolaPretendida As String = "LEIEscolaPretendida"
        Public Shared LEIIEscolaPretendida As String = "LEIIEscolaPretendida"
        Public Shared MoralNaEscolaPretendida As String = "MoralNaEscolaPretendida"
        Public Shared NomeMoralNaEscolaPretendida As String = "NomeMoralNaEscolaPretendida"
        Public Shared MudarEscola5 As String = "MudarEscola5"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared EMRStatus As String = "EMRStatus"
        Public Shared Telemovel As String = "Telemovel"
        Public Shared IdTipoIdentificacao As String = "IdTipoIdentificacao"
        Public Shared NumIdentificacao As String = "NumIdentificacao"
        Public Shared DataNascimento As String = "DataNascimento"
        ''' <summary>
        ''' Last of the 45 names, matching index 44 in the schema.
        ''' </summary>
        Public Shared Sexo As String = "Sexo"
    End Structure
#End Region
End Class

End Namespace
