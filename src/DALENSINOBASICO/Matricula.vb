Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' A class which represents the M_Matricula table.
'''</summary>
<Serializable()> _
Public Class Matricula
    Inherits ActiveRecord(Of Matricula)

#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Builds a new, unsaved enrolment with the library defaults applied. The schema is registered
    ''' first because SetDefaults and MarkNew work from the column list. MarkNew makes the next Save
    ''' an insert.
    ''' </summary>
    Public Sub New()
        ' On the first construction in the process, this call builds and registers all 74 column
        ' descriptions. On every later construction, GetTableSchema returns after its
        ' IsSchemaInitialized check, so creating many records does not repeat the build.
        SetSQLProps()
        ' Insert and Update both start from this constructor and then assign every column (Insert
        ' skips only Pk_Matricula). On those paths, a value that SetDefaults places in a column
        ' survives only where no assignment follows it.
        InitSetDefaults()
        ' This runs after the defaults, so the record ends in the new state. Update starts from
        ' the same state and sets IsNew to False by hand, which turns its Save into an update.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Applies database defaults only when asked. With False, no defaults are applied at all, not
    ''' even the ones the parameterless constructor sets, because InitSetDefaults is not called on
    ''' this path.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' This has to come before ForceDefaults. The DefaultSetting strings it works from exist
        ' only once GetTableSchema has attached them to the column descriptions.
        SetSQLProps()
        If useDatabaseDefaults Then
            ' Of all the columns, only EscalaoAbonoFamilia and EscalaoEIniciativas declare a
            ' DefaultSetting in the schema below.
            ForceDefaults()
        End If
        ' Both branches reach this line, so a record from this constructor is new whether or not
        ' defaults were forced. A Save straight after construction therefore inserts.
        MarkNew()
    End Sub

    ''' <summary>
    ''' A separate step so the constructors that load a row apply the same defaults as the
    ''' parameterless one before loaded values replace them.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' The parameterless, key and column-value constructors all call this. The Boolean
        ' constructor skips it, and that is the only difference in how they prepare defaults.
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are set before the load, so every
    ''' column the load fills overwrites them. Unlike the other constructors, this one does not call
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' The table description has to exist before LoadByKey runs, because the load must know
        ' which column is the key. Here that is PK_Matricula, the one column flagged IsPrimaryKey.
        SetSQLProps()
        InitSetDefaults()
        ' keyID is typed Object, but PK_Matricula is declared Int32, so callers normally pass an
        ' Integer, for example a Pk_Matricula value read from an earlier record.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by the value of one named column. The name must be a database column name as held in
    ''' Columns, such as "FK_Aluno", not a property name such as "Fk_Aluno".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnValue is matched against the named column, so its type should suit that column's
        ' DbType in GetTableSchema. Examples: an Integer for FK_Turma, a String for EscalaoAse, a
        ' Date for DataMatricula.
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Single entry point to the schema build. After the first call it does nothing, because
    ''' GetTableSchema returns at once once the schema is initialised.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Every path that needs the table description comes through this call. The build and the
        ' provider registration therefore live in one place, GetTableSchema.
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
    ''' column accessors work before any instance exists. Once BaseSchema is set, it is returned
    ''' without calling SetSQLProps again.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                ' This branch runs only when Schema is read before any constructor has run, for
                ' instance from CreateQuery or a column accessor. SetSQLProps then fills
                ' BaseSchema for the return below.
                SetSQLProps()
            End If
            ' Every instance, query and column accessor gets this same table object. A change made
            ' to one of its column descriptions is therefore seen by all of them.
            Return BaseSchema
        End Get
    End Property


    ''' <summary>
    ''' Describes the M_Matricula table to SubSonic in code instead of reading it from the database
    ''' at run time. The order of the Columns.Add calls is part of the contract. The column
    ''' accessors near the end of the class fetch by position, from 0 for PK_Matricula to 73 for
    ''' AAAF. Inserting, removing or reordering a column here shifts every accessor after that point
    ''' without any compile error.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guard so the table description is built and registered with the provider only once;
        ' every later call skips the whole block.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_Matricula", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' A new, empty collection. The Columns.Add calls below fill it in exactly the order
            ' that the positional accessors at the end of the class assume.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Together with the table name given to the constructor above, this identifies the
            ' table as dbo.M_Matricula.
            schema.SchemaName = "dbo"
            'columns
            Dim idColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' PK_Matricula is added first, so it sits at index 0, the position Pk_MatriculaColumn
            ' reads.
            idColumn.ColumnName = "PK_Matricula"
            idColumn.DataType = DbType.Int32
            idColumn.MaxLength = 0
            ' Because this is the identity column, Insert never assigns Pk_Matricula. Its value
            ' exists only once the database has created the row.
            idColumn.AutoIncrement = True
            idColumn.IsNullable = False
            ' The only column flagged as primary key. The key constructor's LoadByKey and the
            ' choice of row in Update both rely on this flag.
            idColumn.IsPrimaryKey = True
            idColumn.IsForeignKey = False
            idColumn.IsReadOnly = False
            schema.Columns.Add(idColumn)

            ' Although the column names start with FK_, FK_Aluno and every other FK_ column have
            ' IsForeignKey False. This schema therefore declares no relations to other tables.
            Dim fk_AlunoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' FK_Aluno is index 1 and holds a 32-bit integer. Its property Fk_Aluno turns a null
            ' into 0, so this nullable setting is what Fk_AlunoHasValue reports on.
            fk_AlunoColumn.ColumnName = "FK_Aluno"
            fk_AlunoColumn.DataType = DbType.Int32
            fk_AlunoColumn.MaxLength = 0
            fk_AlunoColumn.AutoIncrement = False
            ' Every column except PK_Matricula is nullable. The typed properties below pair each
            ' nullable Integer, Boolean, Double and Date column with a HasValue flag to expose
            ' that.
            fk_AlunoColumn.IsNullable = True
            fk_AlunoColumn.IsPrimaryKey = False
            fk_AlunoColumn.IsForeignKey = False
            fk_AlunoColumn.IsReadOnly = False
            schema.Columns.Add(fk_AlunoColumn)

            ' FK_Turma is index 2: Int32 and nullable. Fk_Turma reads it, and Fk_TurmaHasValue
            ' reports whether the stored value is null.
            Dim fk_TurmaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_TurmaColumn.ColumnName = "FK_Turma"
            fk_TurmaColumn.DataType = DbType.Int32
            fk_TurmaColumn.MaxLength = 0
            fk_TurmaColumn.AutoIncrement = False
            fk_TurmaColumn.IsNullable = True
            fk_TurmaColumn.IsPrimaryKey = False
            fk_TurmaColumn.IsForeignKey = False
            fk_TurmaColumn.IsReadOnly = False
            schema.Columns.Add(fk_TurmaColumn)

            ' NumeroOrdemTurma is index 3. It is an Int32 column like the FK_ columns around it
            ' and is read the same way, with null shown as 0.
            Dim numeroOrdemTurmaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            numeroOrdemTurmaColumn.ColumnName = "NumeroOrdemTurma"
            numeroOrdemTurmaColumn.DataType = DbType.Int32
            numeroOrdemTurmaColumn.MaxLength = 0
            numeroOrdemTurmaColumn.AutoIncrement = False
            numeroOrdemTurmaColumn.IsNullable = True
            numeroOrdemTurmaColumn.IsPrimaryKey = False
            numeroOrdemTurmaColumn.IsForeignKey = False
            numeroOrdemTurmaColumn.IsReadOnly = False
            schema.Columns.Add(numeroOrdemTurmaColumn)

            ' FK_EncarregadoEducacao is index 4, the last of four Int32 columns in a row before
            ' the first text column.
            Dim fk_EncarregadoEducacaoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_EncarregadoEducacaoColumn.ColumnName = "FK_EncarregadoEducacao"
            fk_EncarregadoEducacaoColumn.DataType = DbType.Int32
            fk_EncarregadoEducacaoColumn.MaxLength = 0
            fk_EncarregadoEducacaoColumn.AutoIncrement = False
            fk_EncarregadoEducacaoColumn.IsNullable = True
            fk_EncarregadoEducacaoColumn.IsPrimaryKey = False
            fk_EncarregadoEducacaoColumn.IsForeignKey = False
            fk_EncarregadoEducacaoColumn.IsReadOnly = False
            schema.Columns.Add(fk_EncarregadoEducacaoColumn)

            ' Observacoes is index 5. It is the first text column and the only one with no fixed
            ' length limit.
            Dim observacoesColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            observacoesColumn.ColumnName = "Observacoes"
            ' AnsiString is a non-Unicode string type. A MaxLength of Integer.MaxValue marks
            ' unbounded text, unlike the fixed limits of 50, 100, 255 and 8000 on the other string
            ' columns.
            observacoesColumn.DataType = DbType.AnsiString
            observacoesColumn.MaxLength = Integer.MaxValue
            observacoesColumn.AutoIncrement = False
            observacoesColumn.IsNullable = True
            observacoesColumn.IsPrimaryKey = False
            observacoesColumn.IsForeignKey = False
            observacoesColumn.IsReadOnly = False
            schema.Columns.Add(observacoesColumn)

            ' AutorizaSairLivre is index 6. It starts a run of three Boolean AutorizaSair columns
            ' at indexes 6 to 8; three more sit far away at 60 to 62.
            Dim autorizaSairLivreColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            autorizaSairLivreColumn.ColumnName = "AutorizaSairLivre"
            autorizaSairLivreColumn.DataType = DbType.Boolean
            autorizaSairLivreColumn.MaxLength = 0
            autorizaSairLivreColumn.AutoIncrement = False
            autorizaSairLivreColumn.IsNullable = True
            autorizaSairLivreColumn.IsPrimaryKey = False
            autorizaSairLivreColumn.IsForeignKey = False
            autorizaSairLivreColumn.IsReadOnly = False
            schema.Columns.Add(autorizaSairLivreColumn)

            ' AutorizaSairAlmoco is index 7, a nullable Boolean that its property reads as False
            ' when null.
            Dim autorizaSairAlmocoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            autorizaSairAlmocoColumn.ColumnName = "AutorizaSairAlmoco"
            autorizaSairAlmocoColumn.DataType = DbType.Boolean
            autorizaSairAlmocoColumn.MaxLength = 0
            autorizaSairAlmocoColumn.AutoIncrement = False
            autorizaSairAlmocoColumn.IsNullable = True
            autorizaSairAlmocoColumn.IsPrimaryKey = False
            autorizaSairAlmocoColumn.IsForeignKey = False
            autorizaSairAlmocoColumn.IsReadOnly = False
            schema.Columns.Add(autorizaSairAlmocoColumn)

            ' AutorizaSairTempo is index 8, the last of the first AutorizaSair run.
            Dim autorizaSairTempoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            autorizaSairTempoColumn.ColumnName = "AutorizaSairTempo"
            autorizaSairTempoColumn.DataType = DbType.Boolean
            autorizaSairTempoColumn.MaxLength = 0
            autorizaSairTempoColumn.AutoIncrement = False
            autorizaSairTempoColumn.IsNullable = True
            autorizaSairTempoColumn.IsPrimaryKey = False
            autorizaSairTempoColumn.IsForeignKey = False
            autorizaSairTempoColumn.IsReadOnly = False
            schema.Columns.Add(autorizaSairTempoColumn)

            ' TrabalhadorEstudante is index 9, a nullable Boolean. The column after it, at index
            ' 10, is the text column EscalaoAse.
            Dim trabalhadorEstudanteColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            trabalhadorEstudanteColumn.ColumnName = "TrabalhadorEstudante"
            trabalhadorEstudanteColumn.DataType = DbType.Boolean
            trabalhadorEstudanteColumn.MaxLength = 0
            trabalhadorEstudanteColumn.AutoIncrement = False
            trabalhadorEstudanteColumn.IsNullable = True
            trabalhadorEstudanteColumn.IsPrimaryKey = False
            trabalhadorEstudanteColumn.IsForeignKey = False
            trabalhadorEstudanteColumn.IsReadOnly = False
            schema.Columns.Add(trabalhadorEstudanteColumn)

            ' EscalaoAse is index 10. It is the second text column and the first one with a fixed
            ' length.
            Dim escalaoAseColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            escalaoAseColumn.ColumnName = "EscalaoAse"
            escalaoAseColumn.DataType = DbType.AnsiString
            ' The declared length for EscalaoAse is 50. Nothing in this class trims or checks a
            ' longer value before Save.
            escalaoAseColumn.MaxLength = 50
            escalaoAseColumn.AutoIncrement = False
            escalaoAseColumn.IsNullable = True
            escalaoAseColumn.IsPrimaryKey = False
            escalaoAseColumn.IsForeignKey = False
            escalaoAseColumn.IsReadOnly = False
            schema.Columns.Add(escalaoAseColumn)

            ' UsaTransporte is index 11, a nullable Boolean that its property reads as False when
            ' null.
            Dim usaTransporteColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            usaTransporteColumn.ColumnName = "UsaTransporte"
            usaTransporteColumn.DataType = DbType.Boolean
            usaTransporteColumn.MaxLength = 0
            usaTransporteColumn.AutoIncrement = False
            usaTransporteColumn.IsNullable = True
            usaTransporteColumn.IsPrimaryKey = False
            usaTransporteColumn.IsForeignKey = False
            usaTransporteColumn.IsReadOnly = False
            schema.Columns.Add(usaTransporteColumn)

            ' Zona is index 12, an Int32 between two runs of Boolean columns. Its Insert and
            ' Update argument therefore sits among Boolean parameters.
            Dim zonaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            zonaColumn.ColumnName = "Zona"
            zonaColumn.DataType = DbType.Int32
            zonaColumn.MaxLength = 0
            zonaColumn.AutoIncrement = False
            zonaColumn.IsNullable = True
            zonaColumn.IsPrimaryKey = False
            zonaColumn.IsForeignKey = False
            zonaColumn.IsReadOnly = False
            schema.Columns.Add(zonaColumn)

            ' TemComputador is index 13, next to TemInternet at index 14. Both are Boolean, so
            ' swapping their arguments in Insert or Update compiles without complaint.
            Dim temComputadorColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            temComputadorColumn.ColumnName = "TemComputador"
            temComputadorColumn.DataType = DbType.Boolean
            temComputadorColumn.MaxLength = 0
            temComputadorColumn.AutoIncrement = False
            temComputadorColumn.IsNullable = True
            temComputadorColumn.IsPrimaryKey = False
            temComputadorColumn.IsForeignKey = False
            temComputadorColumn.IsReadOnly = False
            schema.Columns.Add(temComputadorColumn)

            ' TemInternet is index 14, a nullable Boolean.
            Dim temInternetColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            temInternetColumn.ColumnName = "TemInternet"
            temInternetColumn.DataType = DbType.Boolean
            temInternetColumn.MaxLength = 0
            temInternetColumn.AutoIncrement = False
            temInternetColumn.IsNullable = True
            temInternetColumn.IsPrimaryKey = False
            temInternetColumn.IsForeignKey = False
            temInternetColumn.IsReadOnly = False
            schema.Columns.Add(temInternetColumn)

            ' HorasApoio is index 15, the first of the Double columns; HorasActividade, HorasSPO
            ' and CapitacaoAgregadoFamiliar follow later.
            Dim horasApoioColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            horasApoioColumn.ColumnName = "HorasApoio"
            ' Hour counts are held as Double. HorasApoio, HorasActividade and HorasSPO all read a
            ' null as 0.
            horasApoioColumn.DataType = DbType.Double
            horasApoioColumn.MaxLength = 0
            horasApoioColumn.AutoIncrement = False
            horasApoioColumn.IsNullable = True
            horasApoioColumn.IsPrimaryKey = False
            horasApoioColumn.IsForeignKey = False
            horasApoioColumn.IsReadOnly = False
            schema.Columns.Add(horasApoioColumn)

            ' AbandonouApoio is index 16, a nullable Boolean.
            Dim abandonouApoioColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            abandonouApoioColumn.ColumnName = "AbandonouApoio"
            abandonouApoioColumn.DataType = DbType.Boolean
            abandonouApoioColumn.MaxLength = 0
            abandonouApoioColumn.AutoIncrement = False
            abandonouApoioColumn.IsNullable = True
            abandonouApoioColumn.IsPrimaryKey = False
            abandonouApoioColumn.IsForeignKey = False
            abandonouApoioColumn.IsReadOnly = False
            schema.Columns.Add(abandonouApoioColumn)

            ' ActividadeOrientacao is index 17, a nullable Boolean. Its Double hour count,
            ' HorasActividade, follows at index 18.
            Dim actividadeOrientacaoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            actividadeOrientacaoColumn.ColumnName = "ActividadeOrientacao"
            actividadeOrientacaoColumn.DataType = DbType.Boolean
            actividadeOrientacaoColumn.MaxLength = 0
            actividadeOrientacaoColumn.AutoIncrement = False
            actividadeOrientacaoColumn.IsNullable = True
            actividadeOrientacaoColumn.IsPrimaryKey = False
            actividadeOrientacaoColumn.IsForeignKey = False
            actividadeOrientacaoColumn.IsReadOnly = False
            schema.Columns.Add(actividadeOrientacaoColumn)

            ' HorasActividade is index 18, a Double and the last column before the four audit
            ' columns at 19 to 22.
            Dim horasActividadeColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            horasActividadeColumn.ColumnName = "HorasActividade"
            horasActividadeColumn.DataType = DbType.Double
            horasActividadeColumn.MaxLength = 0
            horasActividadeColumn.AutoIncrement = False
            horasActividadeColumn.IsNullable = True
            horasActividadeColumn.IsPrimaryKey = False
            horasActividadeColumn.IsForeignKey = False
            horasActividadeColumn.IsReadOnly = False
            schema.Columns.Add(horasActividadeColumn)

            ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns in
            ' this schema. The Insert and Update helpers take their values from the caller, like
            ' any other field.
            Dim createdOnColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' CreatedOn is index 19, a DateTime. Its property reads a null as the fixed 1900 date
            ' rather than failing.
            createdOnColumn.ColumnName = "CreatedOn"
            createdOnColumn.DataType = DbType.DateTime
            createdOnColumn.MaxLength = 0
            createdOnColumn.AutoIncrement = False
            createdOnColumn.IsNullable = True
            createdOnColumn.IsPrimaryKey = False
            createdOnColumn.IsForeignKey = False
            createdOnColumn.IsReadOnly = False
            schema.Columns.Add(createdOnColumn)

            ' CreatedBy is index 20, a text column.
            Dim createdByColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            createdByColumn.ColumnName = "CreatedBy"
            createdByColumn.DataType = DbType.AnsiString
            ' CreatedBy and ModifiedBy are limited to 50 characters, which bounds the user names
            ' written to them.
            createdByColumn.MaxLength = 50
            createdByColumn.AutoIncrement = False
            createdByColumn.IsNullable = True
            createdByColumn.IsPrimaryKey = False
            createdByColumn.IsForeignKey = False
            createdByColumn.IsReadOnly = False
            schema.Columns.Add(createdByColumn)

            ' ModifiedOn is index 21, a DateTime read the same way as CreatedOn when null.
            Dim modifiedOnColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            modifiedOnColumn.ColumnName = "ModifiedOn"
            modifiedOnColumn.DataType = DbType.DateTime
            modifiedOnColumn.MaxLength = 0
            modifiedOnColumn.AutoIncrement = False
            modifiedOnColumn.IsNullable = True
            modifiedOnColumn.IsPrimaryKey = False
            modifiedOnColumn.IsForeignKey = False
            modifiedOnColumn.IsReadOnly = False
            schema.Columns.Add(modifiedOnColumn)

            ' ModifiedBy is index 22, limited to the same length as CreatedBy and the last of the
            ' audit group.
            Dim modifiedByColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            modifiedByColumn.ColumnName = "ModifiedBy"
            modifiedByColumn.DataType = DbType.AnsiString
            modifiedByColumn.MaxLength = 50
            modifiedByColumn.AutoIncrement = False
            modifiedByColumn.IsNullable = True
            modifiedByColumn.IsPrimaryKey = False
            modifiedByColumn.IsForeignKey = False
            modifiedByColumn.IsReadOnly = False
            schema.Columns.Add(modifiedByColumn)

            ' FK_Nivel is index 23, a nullable Int32.
            Dim fk_NivelColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_NivelColumn.ColumnName = "FK_Nivel"
            fk_NivelColumn.DataType = DbType.Int32
            fk_NivelColumn.MaxLength = 0
            fk_NivelColumn.AutoIncrement = False
            fk_NivelColumn.IsNullable = True
            fk_NivelColumn.IsPrimaryKey = False
            fk_NivelColumn.IsForeignKey = False
            fk_NivelColumn.IsReadOnly = False
            schema.Columns.Add(fk_NivelColumn)

            ' AlunoComNEE is index 24, a nullable Boolean.
            Dim alunoComNEEColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            alunoComNEEColumn.ColumnName = "AlunoComNEE"
            alunoComNEEColumn.DataType = DbType.Boolean
            alunoComNEEColumn.MaxLength = 0
            alunoComNEEColumn.AutoIncrement = False
            alunoComNEEColumn.IsNullable = True
            alunoComNEEColumn.IsPrimaryKey = False
            alunoComNEEColumn.IsForeignKey = False
            alunoComNEEColumn.IsReadOnly = False
            schema.Columns.Add(alunoComNEEColumn)

            ' FK_AnoNaTurma is index 25, a nullable Int32.
            Dim fk_AnoNaTurmaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_AnoNaTurmaColumn.ColumnName = "FK_AnoNaTurma"
            fk_AnoNaTurmaColumn.DataType = DbType.Int32
            fk_AnoNaTurmaColumn.MaxLength = 0
            fk_AnoNaTurmaColumn.AutoIncrement = False
            fk_AnoNaTurmaColumn.IsNullable = True
            fk_AnoNaTurmaColumn.IsPrimaryKey = False
            fk_AnoNaTurmaColumn.IsForeignKey = False
            fk_AnoNaTurmaColumn.IsReadOnly = False
            schema.Columns.Add(fk_AnoNaTurmaColumn)

            ' HorasSPO is index 26, the third Double column.
            Dim horasSPOColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            horasSPOColumn.ColumnName = "HorasSPO"
            horasSPOColumn.DataType = DbType.Double
            horasSPOColumn.MaxLength = 0
            horasSPOColumn.AutoIncrement = False
            horasSPOColumn.IsNullable = True
            horasSPOColumn.IsPrimaryKey = False
            horasSPOColumn.IsForeignKey = False
            horasSPOColumn.IsReadOnly = False
            schema.Columns.Add(horasSPOColumn)

            ' NaoSujeitoAvaliacao is index 27, a Boolean. The Int32 FK_MotivoNaoSujeitoAvaliacao
            ' follows directly at index 28.
            Dim naoSujeitoAvaliacaoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            naoSujeitoAvaliacaoColumn.ColumnName = "NaoSujeitoAvaliacao"
            naoSujeitoAvaliacaoColumn.DataType = DbType.Boolean
            naoSujeitoAvaliacaoColumn.MaxLength = 0
            naoSujeitoAvaliacaoColumn.AutoIncrement = False
            naoSujeitoAvaliacaoColumn.IsNullable = True
            naoSujeitoAvaliacaoColumn.IsPrimaryKey = False
            naoSujeitoAvaliacaoColumn.IsForeignKey = False
            naoSujeitoAvaliacaoColumn.IsReadOnly = False
            schema.Columns.Add(naoSujeitoAvaliacaoColumn)

            ' FK_MotivoNaoSujeitoAvaliacao is index 28, a nullable Int32. Like the other FK_
            ' columns, it declares no relation to another table.
            Dim fk_MotivoNaoSujeitoAvaliacaoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_MotivoNaoSujeitoAvaliacaoColumn.ColumnName = "FK_MotivoNaoSujeitoAvaliacao"
            fk_MotivoNaoSujeitoAvaliacaoColumn.DataType = DbType.Int32
            fk_MotivoNaoSujeitoAvaliacaoColumn.MaxLength = 0
            fk_MotivoNaoSujeitoAvaliacaoColumn.AutoIncrement = False
            fk_MotivoNaoSujeitoAvaliacaoColumn.IsNullable = True
            fk_MotivoNaoSujeitoAvaliacaoColumn.IsPrimaryKey = False
            fk_MotivoNaoSujeitoAvaliacaoColumn.IsForeignKey = False
            fk_MotivoNaoSujeitoAvaliacaoColumn.IsReadOnly = False
            schema.Columns.Add(fk_MotivoNaoSujeitoAvaliacaoColumn)

            ' Despacho50_2005 is index 29. It is declared Int32, so its property exposes it as
            ' Integer, not Boolean.
            Dim despacho50_2005Column As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            despacho50_2005Column.ColumnName = "Despacho50_2005"
            despacho50_2005Column.DataType = DbType.Int32
            despacho50_2005Column.MaxLength = 0
            despacho50_2005Column.AutoIncrement = False
            despacho50_2005Column.IsNullable = True
            despacho50_2005Column.IsPrimaryKey = False
            despacho50_2005Column.IsForeignKey = False
            despacho50_2005Column.IsReadOnly = False
            schema.Columns.Add(despacho50_2005Column)

            ' EscalaoAbonoFamilia is index 30, an Int32 and one of the two columns that also carry
            ' a DefaultSetting.
            Dim escalaoAbonoFamiliaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            escalaoAbonoFamiliaColumn.ColumnName = "EscalaoAbonoFamilia"
            escalaoAbonoFamiliaColumn.DataType = DbType.Int32
            escalaoAbonoFamiliaColumn.MaxLength = 0
            escalaoAbonoFamiliaColumn.AutoIncrement = False
            escalaoAbonoFamiliaColumn.IsNullable = True
            escalaoAbonoFamiliaColumn.IsPrimaryKey = False
            escalaoAbonoFamiliaColumn.IsForeignKey = False
            escalaoAbonoFamiliaColumn.IsReadOnly = False
            ' The default expression text is kept as written in the database definition. The
            ' EscalaoAbonoFamilia property also reads a null as 0, so a row that took this default
            ' and a row left null look the same. Only EscalaoAbonoFamiliaHasValue tells them
            ' apart.
            escalaoAbonoFamiliaColumn.DefaultSetting = "((0))"
            schema.Columns.Add(escalaoAbonoFamiliaColumn)

            ' EscalaoEIniciativas is index 31, a text column limited to 50 characters.
            Dim escalaoEIniciativasColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            escalaoEIniciativasColumn.ColumnName = "EscalaoEIniciativas"
            escalaoEIniciativasColumn.DataType = DbType.AnsiString
            escalaoEIniciativasColumn.MaxLength = 50
            escalaoEIniciativasColumn.AutoIncrement = False
            escalaoEIniciativasColumn.IsNullable = True
            escalaoEIniciativasColumn.IsPrimaryKey = False
            escalaoEIniciativasColumn.IsForeignKey = False
            escalaoEIniciativasColumn.IsReadOnly = False
            ' The only string column with a DefaultSetting.
            escalaoEIniciativasColumn.DefaultSetting = "('')"
            schema.Columns.Add(escalaoEIniciativasColumn)

            ' RepresentanteDosPais is index 32, a nullable Boolean.
            Dim representanteDosPaisColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            representanteDosPaisColumn.ColumnName = "RepresentanteDosPais"
            representanteDosPaisColumn.DataType = DbType.Boolean
            representanteDosPaisColumn.MaxLength = 0
            representanteDosPaisColumn.AutoIncrement = False
            representanteDosPaisColumn.IsNullable = True
            representanteDosPaisColumn.IsPrimaryKey = False
            representanteDosPaisColumn.IsForeignKey = False
            representanteDosPaisColumn.IsReadOnly = False
            schema.Columns.Add(representanteDosPaisColumn)

            ' FK_SituacaoDaMatricula is index 33, a nullable Int32. Its companion date column
            ' DataSituacaoDaMatricula follows at index 34.
            Dim fk_SituacaoDaMatriculaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_SituacaoDaMatriculaColumn.ColumnName = "FK_SituacaoDaMatricula"
            fk_SituacaoDaMatriculaColumn.DataType = DbType.Int32
            fk_SituacaoDaMatriculaColumn.MaxLength = 0
            fk_SituacaoDaMatriculaColumn.AutoIncrement = False
            fk_SituacaoDaMatriculaColumn.IsNullable = True
            fk_SituacaoDaMatriculaColumn.IsPrimaryKey = False
            fk_SituacaoDaMatriculaColumn.IsForeignKey = False
            fk_SituacaoDaMatriculaColumn.IsReadOnly = False
            schema.Columns.Add(fk_SituacaoDaMatriculaColumn)

            ' DataSituacaoDaMatricula is index 34, a DateTime.
            Dim dataSituacaoDaMatriculaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            dataSituacaoDaMatriculaColumn.ColumnName = "DataSituacaoDaMatricula"
            dataSituacaoDaMatriculaColumn.DataType = DbType.DateTime
            dataSituacaoDaMatriculaColumn.MaxLength = 0
            dataSituacaoDaMatriculaColumn.AutoIncrement = False
            dataSituacaoDaMatriculaColumn.IsNullable = True
            dataSituacaoDaMatriculaColumn.IsPrimaryKey = False
            dataSituacaoDaMatriculaColumn.IsForeignKey = False
            dataSituacaoDaMatriculaColumn.IsReadOnly = False
            schema.Columns.Add(dataSituacaoDaMatriculaColumn)

            ' CurriculoAlternativo is index 35, a nullable Boolean.
            Dim curriculoAlternativoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            curriculoAlternativoColumn.ColumnName = "CurriculoAlternativo"
            curriculoAlternativoColumn.DataType = DbType.Boolean
            curriculoAlternativoColumn.MaxLength = 0
            curriculoAlternativoColumn.AutoIncrement = False
            curriculoAlternativoColumn.IsNullable = True
            curriculoAlternativoColumn.IsPrimaryKey = False
            curriculoAlternativoColumn.IsForeignKey = False
            curriculoAlternativoColumn.IsReadOnly = False
            schema.Columns.Add(curriculoAlternativoColumn)

            ' DataMatricula is index 36, a DateTime. Its property puts the 1900 date in place of a
            ' null.
            Dim dataMatriculaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            dataMatriculaColumn.ColumnName = "DataMatricula"
            dataMatriculaColumn.DataType = DbType.DateTime
            dataMatriculaColumn.MaxLength = 0
            dataMatriculaColumn.AutoIncrement = False
            dataMatriculaColumn.IsNullable = True
            dataMatriculaColumn.IsPrimaryKey = False
            dataMatriculaColumn.IsForeignKey = False
            dataMatriculaColumn.IsReadOnly = False
            schema.Columns.Add(dataMatriculaColumn)

            ' AlunoPIEF is index 37, a nullable Boolean. The related DataConclusaoPIEF and
            ' NivelPIEF come much later, at 52 and 59.
            Dim alunoPIEFColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            alunoPIEFColumn.ColumnName = "AlunoPIEF"
            alunoPIEFColumn.DataType = DbType.Boolean
            alunoPIEFColumn.MaxLength = 0
            alunoPIEFColumn.AutoIncrement = False
            alunoPIEFColumn.IsNullable = True
            alunoPIEFColumn.IsPrimaryKey = False
            alunoPIEFColumn.IsForeignKey = False
            alunoPIEFColumn.IsReadOnly = False
            schema.Columns.Add(alunoPIEFColumn)

            ' TransitaExtenso is index 38, a text column.
            Dim transitaExtensoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            transitaExtensoColumn.ColumnName = "TransitaExtenso"
            transitaExtensoColumn.DataType = DbType.AnsiString
            ' TransitaExtenso and IDMatriculaMISI both allow up to 100 characters.
            transitaExtensoColumn.MaxLength = 100
            transitaExtensoColumn.AutoIncrement = False
            transitaExtensoColumn.IsNullable = True
            transitaExtensoColumn.IsPrimaryKey = False
            transitaExtensoColumn.IsForeignKey = False
            transitaExtensoColumn.IsReadOnly = False
            schema.Columns.Add(transitaExtensoColumn)

            ' IDMatriculaMISI is index 39 and is held as text of up to 100 characters, not as a
            ' number.
            Dim iDMatriculaMISIColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            iDMatriculaMISIColumn.ColumnName = "IDMatriculaMISI"
            iDMatriculaMISIColumn.DataType = DbType.AnsiString
            iDMatriculaMISIColumn.MaxLength = 100
            iDMatriculaMISIColumn.AutoIncrement = False
            iDMatriculaMISIColumn.IsNullable = True
            iDMatriculaMISIColumn.IsPrimaryKey = False
            iDMatriculaMISIColumn.IsForeignKey = False
            iDMatriculaMISIColumn.IsReadOnly = False
            schema.Columns.Add(iDMatriculaMISIColumn)

            ' FK_TipoContratoME is index 40, a nullable Int32.
            Dim fk_TipoContratoMEColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_TipoContratoMEColumn.ColumnName = "FK_TipoContratoME"
            fk_TipoContratoMEColumn.DataType = DbType.Int32
            fk_TipoContratoMEColumn.MaxLength = 0
            fk_TipoContratoMEColumn.AutoIncrement = False
            fk_TipoContratoMEColumn.IsNullable = True
            fk_TipoContratoMEColumn.IsPrimaryKey = False
            fk_TipoContratoMEColumn.IsForeignKey = False
            fk_TipoContratoMEColumn.IsReadOnly = False
            schema.Columns.Add(fk_TipoContratoMEColumn)

            ' EncaminhadoOrganismoEstatal is index 41, a nullable Boolean.
            Dim encaminhadoOrganismoEstatalColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            encaminhadoOrganismoEstatalColumn.ColumnName = "EncaminhadoOrganismoEstatal"
            encaminhadoOrganismoEstatalColumn.DataType = DbType.Boolean
            encaminhadoOrganismoEstatalColumn.MaxLength = 0
            encaminhadoOrganismoEstatalColumn.AutoIncrement = False
            encaminhadoOrganismoEstatalColumn.IsNullable = True
            encaminhadoOrganismoEstatalColumn.IsPrimaryKey = False
            encaminhadoOrganismoEstatalColumn.IsForeignKey = False
            encaminhadoOrganismoEstatalColumn.IsReadOnly = False
            schema.Columns.Add(encaminhadoOrganismoEstatalColumn)

            ' EncaminhadoEncEdc is index 42, a nullable Boolean.
            Dim encaminhadoEncEdcColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            encaminhadoEncEdcColumn.ColumnName = "EncaminhadoEncEdc"
            encaminhadoEncEdcColumn.DataType = DbType.Boolean
            encaminhadoEncEdcColumn.MaxLength = 0
            encaminhadoEncEdcColumn.AutoIncrement = False
            encaminhadoEncEdcColumn.IsNullable = True
            encaminhadoEncEdcColumn.IsPrimaryKey = False
            encaminhadoEncEdcColumn.IsForeignKey = False
            encaminhadoEncEdcColumn.IsReadOnly = False
            schema.Columns.Add(encaminhadoEncEdcColumn)

            ' EncaminhadoInicio is index 43, a DateTime, followed by EncaminhadoValidade at 44.
            ' Nothing in the schema ties the two dates together.
            Dim encaminhadoInicioColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            encaminhadoInicioColumn.ColumnName = "EncaminhadoInicio"
            encaminhadoInicioColumn.DataType = DbType.DateTime
            encaminhadoInicioColumn.MaxLength = 0
            encaminhadoInicioColumn.AutoIncrement = False
            encaminhadoInicioColumn.IsNullable = True
            encaminhadoInicioColumn.IsPrimaryKey = False
            encaminhadoInicioColumn.IsForeignKey = False
            encaminhadoInicioColumn.IsReadOnly = False
            schema.Columns.Add(encaminhadoInicioColumn)

            ' EncaminhadoValidade is index 44, a DateTime.
            Dim encaminhadoValidadeColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            encaminhadoValidadeColumn.ColumnName = "EncaminhadoValidade"
            encaminhadoValidadeColumn.DataType = DbType.DateTime
            encaminhadoValidadeColumn.MaxLength = 0
            encaminhadoValidadeColumn.AutoIncrement = False
            encaminhadoValidadeColumn.IsNullable = True
            encaminhadoValidadeColumn.IsPrimaryKey = False
            encaminhadoValidadeColumn.IsForeignKey = False
            encaminhadoValidadeColumn.IsReadOnly = False
            schema.Columns.Add(encaminhadoValidadeColumn)

            ' CapitacaoAgregadoFamiliar is index 45, the last Double column in the table.
            Dim capitacaoAgregadoFamiliarColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            capitacaoAgregadoFamiliarColumn.ColumnName = "CapitacaoAgregadoFamiliar"
            capitacaoAgregadoFamiliarColumn.DataType = DbType.Double
            capitacaoAgregadoFamiliarColumn.MaxLength = 0
            capitacaoAgregadoFamiliarColumn.AutoIncrement = False
            capitacaoAgregadoFamiliarColumn.IsNullable = True
            capitacaoAgregadoFamiliarColumn.IsPrimaryKey = False
            capitacaoAgregadoFamiliarColumn.IsForeignKey = False
            capitacaoAgregadoFamiliarColumn.IsReadOnly = False
            schema.Columns.Add(capitacaoAgregadoFamiliarColumn)

            ' DataInicioContrato is index 46, a DateTime.
            Dim dataInicioContratoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            dataInicioContratoColumn.ColumnName = "DataInicioContrato"
            dataInicioContratoColumn.DataType = DbType.DateTime
            dataInicioContratoColumn.MaxLength = 0
            dataInicioContratoColumn.AutoIncrement = False
            dataInicioContratoColumn.IsNullable = True
            dataInicioContratoColumn.IsPrimaryKey = False
            dataInicioContratoColumn.IsForeignKey = False
            dataInicioContratoColumn.IsReadOnly = False
            schema.Columns.Add(dataInicioContratoColumn)

            ' DelegadoTurma is index 47. It and SubdelegadoTurma at index 48 are separate Boolean
            ' columns.
            Dim delegadoTurmaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            delegadoTurmaColumn.ColumnName = "DelegadoTurma"
            delegadoTurmaColumn.DataType = DbType.Boolean
            delegadoTurmaColumn.MaxLength = 0
            delegadoTurmaColumn.AutoIncrement = False
            delegadoTurmaColumn.IsNullable = True
            delegadoTurmaColumn.IsPrimaryKey = False
            delegadoTurmaColumn.IsForeignKey = False
            delegadoTurmaColumn.IsReadOnly = False
            schema.Columns.Add(delegadoTurmaColumn)

            ' SubdelegadoTurma is index 48, a nullable Boolean.
            Dim subdelegadoTurmaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            subdelegadoTurmaColumn.ColumnName = "SubdelegadoTurma"
            subdelegadoTurmaColumn.DataType = DbType.Boolean
            subdelegadoTurmaColumn.MaxLength = 0
            subdelegadoTurmaColumn.AutoIncrement = False
            subdelegadoTurmaColumn.IsNullable = True
            subdelegadoTurmaColumn.IsPrimaryKey = False
            subdelegadoTurmaColumn.IsForeignKey = False
            subdelegadoTurmaColumn.IsReadOnly = False
            schema.Columns.Add(subdelegadoTurmaColumn)

            ' AdmitidoExameCasosEspeciais is index 49, a nullable Boolean.
            Dim admitidoExameCasosEspeciaisColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            admitidoExameCasosEspeciaisColumn.ColumnName = "AdmitidoExameCasosEspeciais"
            admitidoExameCasosEspeciaisColumn.DataType = DbType.Boolean
            admitidoExameCasosEspeciaisColumn.MaxLength = 0
            admitidoExameCasosEspeciaisColumn.AutoIncrement = False
            admitidoExameCasosEspeciaisColumn.IsNullable = True
            admitidoExameCasosEspeciaisColumn.IsPrimaryKey = False
            admitidoExameCasosEspeciaisColumn.IsForeignKey = False
            admitidoExameCasosEspeciaisColumn.IsReadOnly = False
            schema.Columns.Add(admitidoExameCasosEspeciaisColumn)

            ' FK_AlineaAverbamento is index 50, a nullable Int32.
            Dim fk_AlineaAverbamentoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_AlineaAverbamentoColumn.ColumnName = "FK_AlineaAverbamento"
            fk_AlineaAverbamentoColumn.DataType = DbType.Int32
            fk_AlineaAverbamentoColumn.MaxLength = 0
            fk_AlineaAverbamentoColumn.AutoIncrement = False
            fk_AlineaAverbamentoColumn.IsNullable = True
            fk_AlineaAverbamentoColumn.IsPrimaryKey = False
            fk_AlineaAverbamentoColumn.IsForeignKey = False
            fk_AlineaAverbamentoColumn.IsReadOnly = False
            schema.Columns.Add(fk_AlineaAverbamentoColumn)

            ' CEI is index 51, a nullable Boolean. The property and the Columns member spell it
            ' Cei.
            Dim ceiColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ceiColumn.ColumnName = "CEI"
            ceiColumn.DataType = DbType.Boolean
            ceiColumn.MaxLength = 0
            ceiColumn.AutoIncrement = False
            ceiColumn.IsNullable = True
            ceiColumn.IsPrimaryKey = False
            ceiColumn.IsForeignKey = False
            ceiColumn.IsReadOnly = False
            schema.Columns.Add(ceiColumn)

            ' DataConclusaoPIEF is index 52, a DateTime.
            Dim dataConclusaoPIEFColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            dataConclusaoPIEFColumn.ColumnName = "DataConclusaoPIEF"
            dataConclusaoPIEFColumn.DataType = DbType.DateTime
            dataConclusaoPIEFColumn.MaxLength = 0
            dataConclusaoPIEFColumn.AutoIncrement = False
            dataConclusaoPIEFColumn.IsNullable = True
            dataConclusaoPIEFColumn.IsPrimaryKey = False
            dataConclusaoPIEFColumn.IsForeignKey = False
            dataConclusaoPIEFColumn.IsReadOnly = False
            schema.Columns.Add(dataConclusaoPIEFColumn)

            ' ExportaAlunoMISI is index 53, a nullable Boolean.
            Dim exportaAlunoMISIColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            exportaAlunoMISIColumn.ColumnName = "ExportaAlunoMISI"
            exportaAlunoMISIColumn.DataType = DbType.Boolean
            exportaAlunoMISIColumn.MaxLength = 0
            exportaAlunoMISIColumn.AutoIncrement = False
            exportaAlunoMISIColumn.IsNullable = True
            exportaAlunoMISIColumn.IsPrimaryKey = False
            exportaAlunoMISIColumn.IsForeignKey = False
            exportaAlunoMISIColumn.IsReadOnly = False
            schema.Columns.Add(exportaAlunoMISIColumn)

            ' Extra is index 54, a text column.
            Dim extraColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            extraColumn.ColumnName = "Extra"
            extraColumn.DataType = DbType.AnsiString
            ' Extra is capped at 8000 characters, the largest fixed length in this table.
            extraColumn.MaxLength = 8000
            extraColumn.AutoIncrement = False
            extraColumn.IsNullable = True
            extraColumn.IsPrimaryKey = False
            extraColumn.IsForeignKey = False
            extraColumn.IsReadOnly = False
            schema.Columns.Add(extraColumn)

            ' EnsinoArtisticoIntegrado is index 55, a nullable Boolean.
            Dim ensinoArtisticoIntegradoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ensinoArtisticoIntegradoColumn.ColumnName = "EnsinoArtisticoIntegrado"
            ensinoArtisticoIntegradoColumn.DataType = DbType.Boolean
            ensinoArtisticoIntegradoColumn.MaxLength = 0
            ensinoArtisticoIntegradoColumn.AutoIncrement = False
            ensinoArtisticoIntegradoColumn.IsNullable = True
            ensinoArtisticoIntegradoColumn.IsPrimaryKey = False
            ensinoArtisticoIntegradoColumn.IsForeignKey = False
            ensinoArtisticoIntegradoColumn.IsReadOnly = False
            schema.Columns.Add(ensinoArtisticoIntegradoColumn)

            ' AlunoComEnsinoArticulado is index 56, a nullable Boolean.
            Dim alunoComEnsinoArticuladoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            alunoComEnsinoArticuladoColumn.ColumnName = "AlunoComEnsinoArticulado"
            alunoComEnsinoArticuladoColumn.DataType = DbType.Boolean
            alunoComEnsinoArticuladoColumn.MaxLength = 0
            alunoComEnsinoArticuladoColumn.AutoIncrement = False
            alunoComEnsinoArticuladoColumn.IsNullable = True
            alunoComEnsinoArticuladoColumn.IsPrimaryKey = False
            alunoComEnsinoArticuladoColumn.IsForeignKey = False
            alunoComEnsinoArticuladoColumn.IsReadOnly = False
            schema.Columns.Add(alunoComEnsinoArticuladoColumn)

            ' ReduzTurma is index 57, an Int32, so its argument sits between Boolean parameters in
            ' Insert and Update.
            Dim reduzTurmaColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            reduzTurmaColumn.ColumnName = "ReduzTurma"
            reduzTurmaColumn.DataType = DbType.Int32
            reduzTurmaColumn.MaxLength = 0
            reduzTurmaColumn.AutoIncrement = False
            reduzTurmaColumn.IsNullable = True
            reduzTurmaColumn.IsPrimaryKey = False
            reduzTurmaColumn.IsForeignKey = False
            reduzTurmaColumn.IsReadOnly = False
            schema.Columns.Add(reduzTurmaColumn)

            ' AEC is index 58, a nullable Boolean that the property exposes as Aec.
            Dim aecColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            aecColumn.ColumnName = "AEC"
            aecColumn.DataType = DbType.Boolean
            aecColumn.MaxLength = 0
            aecColumn.AutoIncrement = False
            aecColumn.IsNullable = True
            aecColumn.IsPrimaryKey = False
            aecColumn.IsForeignKey = False
            aecColumn.IsReadOnly = False
            schema.Columns.Add(aecColumn)

            ' NivelPIEF is index 59, a nullable Int32.
            Dim nivelPIEFColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            nivelPIEFColumn.ColumnName = "NivelPIEF"
            nivelPIEFColumn.DataType = DbType.Int32
            nivelPIEFColumn.MaxLength = 0
            nivelPIEFColumn.AutoIncrement = False
            nivelPIEFColumn.IsNullable = True
            nivelPIEFColumn.IsPrimaryKey = False
            nivelPIEFColumn.IsForeignKey = False
            nivelPIEFColumn.IsReadOnly = False
            schema.Columns.Add(nivelPIEFColumn)

            ' AutorizaSairAcompanhado is index 60. It opens the second run of AutorizaSair
            ' Booleans at 60 to 62, far from the first run at 6 to 8.
            Dim autorizaSairAcompanhadoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            autorizaSairAcompanhadoColumn.ColumnName = "AutorizaSairAcompanhado"
            autorizaSairAcompanhadoColumn.DataType = DbType.Boolean
            autorizaSairAcompanhadoColumn.MaxLength = 0
            autorizaSairAcompanhadoColumn.AutoIncrement = False
            autorizaSairAcompanhadoColumn.IsNullable = True
            autorizaSairAcompanhadoColumn.IsPrimaryKey = False
            autorizaSairAcompanhadoColumn.IsForeignKey = False
            autorizaSairAcompanhadoColumn.IsReadOnly = False
            schema.Columns.Add(autorizaSairAcompanhadoColumn)

            ' AutorizaSairFuros is index 61, a nullable Boolean.
            Dim autorizaSairFurosColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            autorizaSairFurosColumn.ColumnName = "AutorizaSairFuros"
            autorizaSairFurosColumn.DataType = DbType.Boolean
            autorizaSairFurosColumn.MaxLength = 0
            autorizaSairFurosColumn.AutoIncrement = False
            autorizaSairFurosColumn.IsNullable = True
            autorizaSairFurosColumn.IsPrimaryKey = False
            autorizaSairFurosColumn.IsForeignKey = False
            autorizaSairFurosColumn.IsReadOnly = False
            schema.Columns.Add(autorizaSairFurosColumn)

            ' AutorizaSairIntervalos is index 62, the last of the second AutorizaSair run.
            Dim autorizaSairIntervalosColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            autorizaSairIntervalosColumn.ColumnName = "AutorizaSairIntervalos"
            autorizaSairIntervalosColumn.DataType = DbType.Boolean
            autorizaSairIntervalosColumn.MaxLength = 0
            autorizaSairIntervalosColumn.AutoIncrement = False
            autorizaSairIntervalosColumn.IsNullable = True
            autorizaSairIntervalosColumn.IsPrimaryKey = False
            autorizaSairIntervalosColumn.IsForeignKey = False
            autorizaSairIntervalosColumn.IsReadOnly = False
            schema.Columns.Add(autorizaSairIntervalosColumn)

            ' DataAlteracaoEscalao is index 63, a DateTime.
            Dim dataAlteracaoEscalaoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            dataAlteracaoEscalaoColumn.ColumnName = "DataAlteracaoEscalao"
            dataAlteracaoEscalaoColumn.DataType = DbType.DateTime
            dataAlteracaoEscalaoColumn.MaxLength = 0
            dataAlteracaoEscalaoColumn.AutoIncrement = False
            dataAlteracaoEscalaoColumn.IsNullable = True
            dataAlteracaoEscalaoColumn.IsPrimaryKey = False
            dataAlteracaoEscalaoColumn.IsForeignKey = False
            dataAlteracaoEscalaoColumn.IsReadOnly = False
            schema.Columns.Add(dataAlteracaoEscalaoColumn)

            ' EnsinoArtisticoSupletivo is index 64, a nullable Boolean.
            Dim ensinoArtisticoSupletivoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ensinoArtisticoSupletivoColumn.ColumnName = "EnsinoArtisticoSupletivo"
            ensinoArtisticoSupletivoColumn.DataType = DbType.Boolean
            ensinoArtisticoSupletivoColumn.MaxLength = 0
            ensinoArtisticoSupletivoColumn.AutoIncrement = False
            ensinoArtisticoSupletivoColumn.IsNullable = True
            ensinoArtisticoSupletivoColumn.IsPrimaryKey = False
            ensinoArtisticoSupletivoColumn.IsForeignKey = False
            ensinoArtisticoSupletivoColumn.IsReadOnly = False
            schema.Columns.Add(ensinoArtisticoSupletivoColumn)

            ' FK_Instrumento is index 65. It starts a run of four Int32 columns at 65 to 68 whose
            ' arguments could be swapped in Insert or Update without a compile error.
            Dim fk_InstrumentoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_InstrumentoColumn.ColumnName = "FK_Instrumento"
            fk_InstrumentoColumn.DataType = DbType.Int32
            fk_InstrumentoColumn.MaxLength = 0
            fk_InstrumentoColumn.AutoIncrement = False
            fk_InstrumentoColumn.IsNullable = True
            fk_InstrumentoColumn.IsPrimaryKey = False
            fk_InstrumentoColumn.IsForeignKey = False
            fk_InstrumentoColumn.IsReadOnly = False
            schema.Columns.Add(fk_InstrumentoColumn)

            ' FK_EscolaRegular is index 66.
            Dim fk_EscolaRegularColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_EscolaRegularColumn.ColumnName = "FK_EscolaRegular"
            fk_EscolaRegularColumn.DataType = DbType.Int32
            fk_EscolaRegularColumn.MaxLength = 0
            fk_EscolaRegularColumn.AutoIncrement = False
            fk_EscolaRegularColumn.IsNullable = True
            fk_EscolaRegularColumn.IsPrimaryKey = False
            fk_EscolaRegularColumn.IsForeignKey = False
            fk_EscolaRegularColumn.IsReadOnly = False
            schema.Columns.Add(fk_EscolaRegularColumn)

            ' FK_TipoEnsino is index 67.
            Dim fk_TipoEnsinoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_TipoEnsinoColumn.ColumnName = "FK_TipoEnsino"
            fk_TipoEnsinoColumn.DataType = DbType.Int32
            fk_TipoEnsinoColumn.MaxLength = 0
            fk_TipoEnsinoColumn.AutoIncrement = False
            fk_TipoEnsinoColumn.IsNullable = True
            fk_TipoEnsinoColumn.IsPrimaryKey = False
            fk_TipoEnsinoColumn.IsForeignKey = False
            fk_TipoEnsinoColumn.IsReadOnly = False
            schema.Columns.Add(fk_TipoEnsinoColumn)

            ' FK_AnoRegular is index 68, the last of that Int32 run.
            Dim fk_AnoRegularColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            fk_AnoRegularColumn.ColumnName = "FK_AnoRegular"
            fk_AnoRegularColumn.DataType = DbType.Int32
            fk_AnoRegularColumn.MaxLength = 0
            fk_AnoRegularColumn.AutoIncrement = False
            fk_AnoRegularColumn.IsNullable = True
            fk_AnoRegularColumn.IsPrimaryKey = False
            fk_AnoRegularColumn.IsForeignKey = False
            fk_AnoRegularColumn.IsReadOnly = False
            schema.Columns.Add(fk_AnoRegularColumn)

            ' TurmaRegular is index 69, a text column.
            Dim turmaRegularColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            turmaRegularColumn.ColumnName = "TurmaRegular"
            turmaRegularColumn.DataType = DbType.AnsiString
            ' 255 characters, the longest fixed length after Extra.
            turmaRegularColumn.MaxLength = 255
            turmaRegularColumn.AutoIncrement = False
            turmaRegularColumn.IsNullable = True
            turmaRegularColumn.IsPrimaryKey = False
            turmaRegularColumn.IsForeignKey = False
            turmaRegularColumn.IsReadOnly = False
            schema.Columns.Add(turmaRegularColumn)

            ' EscalaoAlternativo1 is index 70. It and EscalaoAlternativo2 at 71 are two
            ' 50-character text columns side by side.
            Dim escalaoAlternativo1Column As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            escalaoAlternativo1Column.ColumnName = "EscalaoAlternativo1"
            escalaoAlternativo1Column.DataType = DbType.AnsiString
            escalaoAlternativo1Column.MaxLength = 50
            escalaoAlternativo1Column.AutoIncrement = False
            escalaoAlternativo1Column.IsNullable = True
            escalaoAlternativo1Column.IsPrimaryKey = False
            escalaoAlternativo1Column.IsForeignKey = False
            escalaoAlternativo1Column.IsReadOnly = False
            schema.Columns.Add(escalaoAlternativo1Column)

            ' EscalaoAlternativo2 is index 71.
            Dim escalaoAlternativo2Column As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            escalaoAlternativo2Column.ColumnName = "EscalaoAlternativo2"
            escalaoAlternativo2Column.DataType = DbType.AnsiString
            escalaoAlternativo2Column.MaxLength = 50
            escalaoAlternativo2Column.AutoIncrement = False
            escalaoAlternativo2Column.IsNullable = True
            escalaoAlternativo2Column.IsPrimaryKey = False
            escalaoAlternativo2Column.IsForeignKey = False
            escalaoAlternativo2Column.IsReadOnly = False
            schema.Columns.Add(escalaoAlternativo2Column)

            ' CAF is index 72, a nullable Boolean that the property exposes as Caf.
            Dim cafColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            cafColumn.ColumnName = "CAF"
            cafColumn.DataType = DbType.Boolean
            cafColumn.MaxLength = 0
            cafColumn.AutoIncrement = False
            cafColumn.IsNullable = True
            cafColumn.IsPrimaryKey = False
            cafColumn.IsForeignKey = False
            cafColumn.IsReadOnly = False
            schema.Columns.Add(cafColumn)

            ' The last column, index 73. AaafColumn relies on it staying last.
            Dim aaafColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            aaafColumn.ColumnName = "AAAF"
            aaafColumn.DataType = DbType.Boolean
            aaafColumn.MaxLength = 0
            aaafColumn.AutoIncrement = False
            aaafColumn.IsNullable = True
            aaafColumn.IsPrimaryKey = False
            aaafColumn.IsForeignKey = False
            aaafColumn.IsReadOnly = False
            schema.Columns.Add(aaafColumn)

            ' Setting BaseSchema stops the Schema property from rebuilding. Registering with the
            ' provider under "M_Matricula" lets queries find this table by name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_Matricula", schema)
        End If
    End Sub

#End Region

#Region " Query Accessor"


 ''' <summary>
 ''' Returns a query bound to this table. Reading Schema first builds and registers the table
 ''' description if no instance has been created yet.
 ''' </summary>
 Public Shared Function CreateQuery() As Query
        ' Each call builds a new Query over the shared table description, so conditions added to
        ' one query never carry into the query from the next call.
        Return New Query(Schema)
    End Function

#End Region

#Region " Properties "

    ''' <summary>
    ''' Primary key, read as a plain Integer with no HasValue flag because PK_Matricula is the only
    ''' column declared not nullable. Update sets it to choose the row to overwrite; Insert leaves
    ''' it for the database. The XML attribute names on these properties follow the property
    ''' spelling, not the database names. Here that is "Pk_Matricula", not "PK_Matricula".
    ''' </summary>
    <XmlAttribute("Pk_Matricula")> _
    Public Property Pk_Matricula() As Integer
        Get
            ' Read directly as Integer with no nullable step, because PK_Matricula cannot be null
            ' in a stored row. On a new record that has not been saved yet, the identity has not
            ' been generated, so this value does not yet name any row.
            Return GetColumnValue(Of Integer)(Columns.Pk_Matricula)
        End Get
        Set(ByVal Value As Integer)
            ' Setting the key alone does not make Save an update. Update also sets IsNew to False
            ' for that.
            SetColumnValue(Columns.Pk_Matricula, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer view of a nullable column. A null reads as 0, so this property alone cannot tell a
    ''' null from a stored 0; Fk_AlunoHasValue does that. Example: a row with FK_Aluno NULL gives
    ''' Fk_Aluno = 0 and Fk_AlunoHasValue = False. A row holding 0 gives Fk_Aluno = 0 and
    ''' Fk_AlunoHasValue = True.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' Read as Integer? so a null column converts without failing. Equals(Nothing) is True
            ' only when the nullable holds no value.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            ' Here If mixes Integer and Integer?, so its result is Integer? and is unwrapped on
            ' return. That cannot fail, because the null case has already been replaced by 0.
            ' Example: a stored 42 gives 42, and NULL gives 0.
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            ' Assigning through this setter always stores a value. The only way to store a null is
            ' to set Fk_AlunoHasValue to False.
            SetColumnValue(Columns.Fk_Aluno, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_Aluno. XmlIgnore keeps it out of XML, so a serialised record shows 0 both
    ''' for a null and for a stored 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            ' Any stored number counts, including 0 and negative values. Only a null makes this
            ' False.
            If GetColumnValue(Of Integer?)(Columns.Fk_Aluno).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first, so turning the flag on leaves an existing value
            ' alone.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
            If Not value Then
                ' False clears the column to Nothing, whatever it held before.
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' True on a null column stores 0, the same number the getter was already showing.
                ' True on a column that has a value changes nothing. Example: a null column gets
                ' flag True, then holds 0 with the flag True; setting True again keeps 0.
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null FK_Turma reads as 0, as with Fk_Aluno. Fk_TurmaHasValue tells which case applies.
    ''' </summary>
    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            ' Same reading as Fk_Aluno: FK_Turma holding 7 gives 7, and a null gives 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_Turma, Value)
        End Set
    End Property

    ''' <summary>
    ''' Turning this flag on over a null FK_Turma stores 0; turning it off clears the column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue() As Boolean
        Get
            ' True for any stored FK_Turma value. The Fk_Turma getter alone cannot show whether
            ' its 0 came from the row.
            If GetColumnValue(Of Integer?)(Columns.Fk_Turma).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read before the branch so that turning the flag on can leave an existing class value
            ' alone instead of resetting it to 0.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
            If Not value Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Reached only when value is True, so the And test on value always passes here and
                ' the null check alone decides. A column already holding 5 keeps 5.
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and 0 both read as 0 here. Check NumeroOrdemTurmaHasValue before treating 0 as a real
    ''' ordinal.
    ''' </summary>
    <XmlAttribute("NumeroOrdemTurma")> _
    Public Property NumeroOrdemTurma() As Integer
        Get
            ' NumeroOrdemTurma holding 12 gives 12, and a null gives 0. Code that numbers pupils
            ' in a class should check the flag before relying on a 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.NumeroOrdemTurma)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.NumeroOrdemTurma, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for NumeroOrdemTurma. Like every HasValue flag it is left out of XML, so an XML
    ''' round trip loses the difference between a null and a stored 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroOrdemTurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.NumeroOrdemTurma).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched first, so turning the flag on over an existing ordinal
            ' leaves that ordinal as it is.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.NumeroOrdemTurma)
            If Not value Then
                SetColumnValue(Columns.NumeroOrdemTurma, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Only for a null column: NumeroOrdemTurma becomes 0, a real stored value, and the
                ' flag reads True from then on.
                SetColumnValue(Columns.NumeroOrdemTurma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable link read as 0 when empty. Fk_EncarregadoEducacaoHasValue is needed to tell an
    ''' unset link from a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_EncarregadoEducacao")> _
    Public Property Fk_EncarregadoEducacao() As Integer
        Get
            ' A stored link of 3 reads as 3, and a null reads as 0, by the same If pattern as the
            ' other Integer properties.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_EncarregadoEducacao, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_EncarregadoEducacao: True for any stored number, False only for a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EncarregadoEducacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched as Integer? so the null check below does not fail on conversion.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_EncarregadoEducacao)
            If Not value Then
                SetColumnValue(Columns.Fk_EncarregadoEducacao, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Turning the flag on for a null link stores 0, so after Save the column holds 0
                ' instead of NULL.
                SetColumnValue(Columns.Fk_EncarregadoEducacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns get no HasValue flag and no substitute value. Whatever GetColumnValue returns
    ''' for a null is passed straight through to the caller.
    ''' </summary>
    <XmlAttribute("Observacoes")> _
    Public Property Observacoes() As String
        Get
            ' Unlike the numeric properties, there is no If substitute here. Callers that join or
            ' measure Observacoes must handle whatever GetColumnValue returns for a null.
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal Value As String)
            ' No length or content check is made. The value goes straight to SetColumnValue, and
            ' the schema allows text of any length for this column.
            SetColumnValue(Columns.Observacoes, Value)
        End Set
    End Property

    ''' <summary>
    ''' Boolean view of a nullable column. A null reads as False, so False here can mean either "not
    ''' recorded" or "explicitly no". AutorizaSairLivreHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("AutorizaSairLivre")> _
    Public Property AutorizaSairLivre() As Boolean
        Get
            ' Read as Boolean? so a null does not fail the conversion to Boolean.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AutorizaSairLivre)
            ' A stored True returns True; a stored False and a null both return False. The If
            ' mixes Boolean with Boolean? and is unwrapped on return once the null case has been
            ' replaced.
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AutorizaSairLivre, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AutorizaSairLivre, kept out of XML like the other HasValue flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AutorizaSairLivreHasValue() As Boolean
        Get
            ' True for a stored True and also for a stored False. Only a null gives False.
            If GetColumnValue(Of Boolean?)(Columns.AutorizaSairLivre).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so that turning the flag on over a stored True keeps True instead of
            ' overwriting it.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AutorizaSairLivre)
            If Not value Then
                SetColumnValue(Columns.AutorizaSairLivre, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Turning the flag on over a null stores False. The property value the caller sees
                ' does not change, only the flag does.
                SetColumnValue(Columns.AutorizaSairLivre, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null AutorizaSairAlmoco reads as False. Use AutorizaSairAlmocoHasValue to tell "not
    ''' recorded" from "no".
    ''' </summary>
    <XmlAttribute("AutorizaSairAlmoco")> _
    Public Property AutorizaSairAlmoco() As Boolean
        Get
            ' Same three cases as AutorizaSairLivre: a stored True reads True, while a stored
            ' False and a null both read False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AutorizaSairAlmoco)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AutorizaSairAlmoco, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AutorizaSairAlmoco. It is the only member that shows whether the exit
    ''' permission was ever recorded.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AutorizaSairAlmocoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AutorizaSairAlmoco).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value decides below whether turning the flag on writes anything.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AutorizaSairAlmoco)
            If Not value Then
                SetColumnValue(Columns.AutorizaSairAlmoco, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AutorizaSairAlmoco becomes a stored False. A column that already holds
                ' True or False never gets here.
                SetColumnValue(Columns.AutorizaSairAlmoco, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-False reading as AutorizaSairLivre. AutorizaSairTempoHasValue keeps the
    ''' distinction.
    ''' </summary>
    <XmlAttribute("AutorizaSairTempo")> _
    Public Property AutorizaSairTempo() As Boolean
        Get
            ' A null and a stored False both come back as False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AutorizaSairTempo)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AutorizaSairTempo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AutorizaSairTempo, False only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AutorizaSairTempoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AutorizaSairTempo).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AutorizaSairTempo)
            ' Passing False clears AutorizaSairTempo to Nothing whatever it held, so a stored True
            ' is lost as well.
            If Not value Then
                SetColumnValue(Columns.AutorizaSairTempo, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Only a null column reaches this write, which stores False.
                SetColumnValue(Columns.AutorizaSairTempo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads False both when TrabalhadorEstudante is null and when it is stored as false.
    ''' </summary>
    <XmlAttribute("TrabalhadorEstudante")> _
    Public Property TrabalhadorEstudante() As Boolean
        Get
            ' A stored True reads True; anything else reads False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.TrabalhadorEstudante)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.TrabalhadorEstudante, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for TrabalhadorEstudante, kept out of serialised output.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TrabalhadorEstudanteHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.TrabalhadorEstudante).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so that a stored True survives turning the flag on.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.TrabalhadorEstudante)
            If Not value Then
                SetColumnValue(Columns.TrabalhadorEstudante, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null TrabalhadorEstudante becomes a real False here.
                SetColumnValue(Columns.TrabalhadorEstudante, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No flag and no substitute; the value is returned as read. Limited to 50 characters in the
    ''' schema.
    ''' </summary>
    <XmlAttribute("EscalaoAse")> _
    Public Property EscalaoAse() As String
        Get
            ' EscalaoAse is read as String with no null replacement, unlike the Integer and
            ' Boolean properties on either side of it.
            Return GetColumnValue(Of String)(Columns.EscalaoAse)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.EscalaoAse, Value)
        End Set
    End Property

    ''' <summary>
    ''' A null UsaTransporte reads as False, so unknown transport use looks like "does not use"
    ''' unless UsaTransporteHasValue is checked.
    ''' </summary>
    <XmlAttribute("UsaTransporte")> _
    Public Property UsaTransporte() As Boolean
        Get
            ' A null and a stored False both give False; only a stored True gives True.
            Dim result = GetColumnValue(Of Boolean?)(Columns.UsaTransporte)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.UsaTransporte, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for UsaTransporte.
    ''' </summary>
    <XmlIgnore()> _
    Public Property UsaTransporteHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.UsaTransporte).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first, so an existing True or False is kept when the flag is turned on.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.UsaTransporte)
            If Not value Then
                SetColumnValue(Columns.UsaTransporte, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null UsaTransporte becomes a stored False, which the getter already showed.
                SetColumnValue(Columns.UsaTransporte, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Zona reads 0 for null, and 0 is also a value that can be stored.
    ''' </summary>
    <XmlAttribute("Zona")> _
    Public Property Zona() As Integer
        Get
            ' Same Integer? read and 0 substitute as Fk_Aluno. A stored 2 returns 2.
            Dim result = GetColumnValue(Of Integer?)(Columns.Zona)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Zona, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Zona. It is the only way to tell an unset zone from a zone stored as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ZonaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Zona).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Zona)
            ' False clears Zona to Nothing, so a stored zone such as 3 is discarded.
            If Not value Then
                SetColumnValue(Columns.Zona, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null Zona becomes 0 and the flag then reads True.
                SetColumnValue(Columns.Zona, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False; TemComputadorHasValue separates an unanswered row from a "no".
    ''' </summary>
    <XmlAttribute("TemComputador")> _
    Public Property TemComputador() As Boolean
        Get
            ' A stored True gives True; a null or a stored False gives False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.TemComputador)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.TemComputador, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for TemComputador, True for either stored Boolean.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TemComputadorHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.TemComputador).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so a stored True is not overwritten.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.TemComputador)
            If Not value Then
                SetColumnValue(Columns.TemComputador, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null TemComputador becomes a stored False.
                SetColumnValue(Columns.TemComputador, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' TemInternet follows the same rule: null reads as False.
    ''' </summary>
    <XmlAttribute("TemInternet")> _
    Public Property TemInternet() As Boolean
        Get
            ' TemInternet holding True reads True; null and False both read False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.TemInternet)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.TemInternet, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for TemInternet.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TemInternetHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.TemInternet).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is checked before any write.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.TemInternet)
            If Not value Then
                SetColumnValue(Columns.TemInternet, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Only a null TemInternet gets False written here.
                SetColumnValue(Columns.TemInternet, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double view of a nullable column. A null reads as 0, the Integer literal widened to 0.0.
    ''' HorasApoioHasValue is the only way to tell an unrecorded value from zero hours.
    ''' </summary>
    <XmlAttribute("HorasApoio")> _
    Public Property HorasApoio() As Double
        Get
            ' A stored 2.5 returns 2.5. The If result is Double? and is unwrapped on return once
            ' the null case has become 0.
            Dim result = GetColumnValue(Of Double?)(Columns.HorasApoio)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Double)
            SetColumnValue(Columns.HorasApoio, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for HorasApoio: True for any stored number, 0 and fractions included.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasApoioHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.HorasApoio).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first, so turning the flag on over a stored 2.5 keeps 2.5.
            Dim canSet = GetColumnValue(Of Double?)(Columns.HorasApoio)
            If Not value Then
                ' False clears HorasApoio to Nothing, discarding any stored hours.
                SetColumnValue(Columns.HorasApoio, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Turning the flag on over a null stores 0, which is held as 0.0 in a Double
                ' column.
                SetColumnValue(Columns.HorasApoio, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' AbandonouApoio reads False when null.
    ''' </summary>
    <XmlAttribute("AbandonouApoio")> _
    Public Property AbandonouApoio() As Boolean
        Get
            ' A stored True reads True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AbandonouApoio)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AbandonouApoio, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AbandonouApoio.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AbandonouApoioHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AbandonouApoio).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value survives turning the flag on.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AbandonouApoio)
            If Not value Then
                SetColumnValue(Columns.AbandonouApoio, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AbandonouApoio becomes a stored False.
                SetColumnValue(Columns.AbandonouApoio, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ActividadeOrientacao reads False when null; its hours are held separately in
    ''' HorasActividade.
    ''' </summary>
    <XmlAttribute("ActividadeOrientacao")> _
    Public Property ActividadeOrientacao() As Boolean
        Get
            ' Null and False both read False; ActividadeOrientacao does not read or change
            ' HorasActividade.
            Dim result = GetColumnValue(Of Boolean?)(Columns.ActividadeOrientacao)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.ActividadeOrientacao, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for ActividadeOrientacao.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ActividadeOrientacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.ActividadeOrientacao).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched before the branch.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.ActividadeOrientacao)
            If Not value Then
                SetColumnValue(Columns.ActividadeOrientacao, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Only a null column reaches this write of False.
                SetColumnValue(Columns.ActividadeOrientacao, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0. A stored 0 and a missing value look alike without
    ''' HorasActividadeHasValue.
    ''' </summary>
    <XmlAttribute("HorasActividade")> _
    Public Property HorasActividade() As Double
        Get
            ' A stored 1.5 returns 1.5; a null returns 0.
            Dim result = GetColumnValue(Of Double?)(Columns.HorasActividade)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Double)
            SetColumnValue(Columns.HorasActividade, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for HorasActividade.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasActividadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.HorasActividade).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so stored hours are kept when the flag is turned on.
            Dim canSet = GetColumnValue(Of Double?)(Columns.HorasActividade)
            If Not value Then
                SetColumnValue(Columns.HorasActividade, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null HorasActividade becomes a stored 0.
                SetColumnValue(Columns.HorasActividade, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date view of a nullable column. A null reads as 1 January 1900, not as Date.MinValue. Code
    ''' that compares or displays dates must check CreatedOnHasValue or treat 1900-01-01 as "no
    ''' date". Otherwise, for example, sorting puts every unrecorded row first as the oldest.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' Read as Date? so a null converts without failing before the fixed date is
            ' substituted.
            Dim result = GetColumnValue(Of Date?)(Columns.CreatedOn)
            ' The If mixes a DateTime with Date?, and the result is unwrapped on return. A stored
            ' value comes back unchanged, time of day included.
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for CreatedOn. Because it is XmlIgnore, XML output shows 1900-01-01 for a null
    ''' creation date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' True for any stored date, including a stored 1900-01-01. CreatedOn shows that the
            ' same way as a null, so only this flag separates them.
            If GetColumnValue(Of Date?)(Columns.CreatedOn).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing creation date is kept when the flag is turned on.
            Dim canSet = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' Turning the flag on over a null stores 1900-01-01 as a real value. After that,
                ' the column is no longer null, yet the getter shows the same date it showed
                ' before.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedBy is passed through as read, and the schema limits it to 50 characters.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' CreatedBy is returned as GetColumnValue gives it, with no substitute for null.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal Value As String)
            ' Any string is accepted here. The 50-character limit is recorded only in the schema
            ' description.
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property

    ''' <summary>
    ''' A null ModifiedOn reads as 1 January 1900, the same fixed date as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' Same reading as CreatedOn: a stored date unchanged, a null as the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for ModifiedOn. It is the only way to tell a record never marked as modified from
    ''' one marked on the 1900 date.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current ModifiedOn is fetched before the branch.
            Dim canSet = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null ModifiedOn becomes a stored 1900 date, so after Save the row no longer
                ' holds NULL there.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' ModifiedBy is returned as read, with no flag and no substitute.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returned as read; a null is passed through to the caller.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal Value As String)
            ' No check is made on length or content before SetColumnValue.
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property

    ''' <summary>
    ''' Fk_Nivel reads 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_Nivel")> _
    Public Property Fk_Nivel() As Integer
        Get
            ' A stored 4 returns 4; a null returns 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Nivel)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_Nivel, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_Nivel.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_NivelHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Nivel).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored level is kept.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_Nivel)
            If Not value Then
                SetColumnValue(Columns.Fk_Nivel, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_Nivel becomes 0.
                SetColumnValue(Columns.Fk_Nivel, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null AlunoComNEE reads as False.
    ''' </summary>
    <XmlAttribute("AlunoComNEE")> _
    Public Property AlunoComNEE() As Boolean
        Get
            ' A stored True gives True; a null or False gives False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AlunoComNEE)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AlunoComNEE, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AlunoComNEE.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AlunoComNEEHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AlunoComNEE).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is checked first.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AlunoComNEE)
            If Not value Then
                SetColumnValue(Columns.AlunoComNEE, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AlunoComNEE is written as False.
                SetColumnValue(Columns.AlunoComNEE, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_AnoNaTurma reads 0 for null; Fk_AnoNaTurmaHasValue says whether a value is really stored.
    ''' </summary>
    <XmlAttribute("Fk_AnoNaTurma")> _
    Public Property Fk_AnoNaTurma() As Integer
        Get
            ' Same Integer pattern: a stored value comes back as is, and a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_AnoNaTurma)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_AnoNaTurma, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_AnoNaTurma.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AnoNaTurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_AnoNaTurma).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing year is not replaced.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_AnoNaTurma)
            If Not value Then
                SetColumnValue(Columns.Fk_AnoNaTurma, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_AnoNaTurma becomes 0.
                SetColumnValue(Columns.Fk_AnoNaTurma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0; HorasSPOHasValue separates that from zero hours.
    ''' </summary>
    <XmlAttribute("HorasSPO")> _
    Public Property HorasSPO() As Double
        Get
            ' A stored 0.75 returns 0.75; a null returns 0.
            Dim result = GetColumnValue(Of Double?)(Columns.HorasSPO)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Double)
            SetColumnValue(Columns.HorasSPO, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for HorasSPO.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSPOHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.HorasSPO).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so stored hours are kept.
            Dim canSet = GetColumnValue(Of Double?)(Columns.HorasSPO)
            If Not value Then
                SetColumnValue(Columns.HorasSPO, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null HorasSPO becomes a stored 0.
                SetColumnValue(Columns.HorasSPO, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads False when null.
    ''' </summary>
    <XmlAttribute("NaoSujeitoAvaliacao")> _
    Public Property NaoSujeitoAvaliacao() As Boolean
        Get
            ' A stored True gives True; a null or a stored False gives False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.NaoSujeitoAvaliacao)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.NaoSujeitoAvaliacao, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for NaoSujeitoAvaliacao.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NaoSujeitoAvaliacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.NaoSujeitoAvaliacao).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched before the branch.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.NaoSujeitoAvaliacao)
            If Not value Then
                SetColumnValue(Columns.NaoSujeitoAvaliacao, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null NaoSujeitoAvaliacao becomes a stored False.
                SetColumnValue(Columns.NaoSujeitoAvaliacao, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class ties this column to NaoSujeitoAvaliacao. Either can be set, or left
    ''' null, without the other.
    ''' </summary>
    <XmlAttribute("Fk_MotivoNaoSujeitoAvaliacao")> _
    Public Property Fk_MotivoNaoSujeitoAvaliacao() As Integer
        Get
            ' A stored reason code comes back as is; a null comes back as 0, whatever
            ' NaoSujeitoAvaliacao holds.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_MotivoNaoSujeitoAvaliacao)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_MotivoNaoSujeitoAvaliacao, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_MotivoNaoSujeitoAvaliacao.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MotivoNaoSujeitoAvaliacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_MotivoNaoSujeitoAvaliacao).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so an existing reason code is kept.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_MotivoNaoSujeitoAvaliacao)
            If Not value Then
                SetColumnValue(Columns.Fk_MotivoNaoSujeitoAvaliacao, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null reason becomes 0.
                SetColumnValue(Columns.Fk_MotivoNaoSujeitoAvaliacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as Integer; a null reads as 0.
    ''' </summary>
    <XmlAttribute("Despacho50_2005")> _
    Public Property Despacho50_2005() As Integer
        Get
            ' A stored 1 returns 1; a null returns 0. The column is Integer, so values other than
            ' 0 and 1 pass through too.
            Dim result = GetColumnValue(Of Integer?)(Columns.Despacho50_2005)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Despacho50_2005, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Despacho50_2005.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Despacho50_2005HasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Despacho50_2005).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before any write.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Despacho50_2005)
            If Not value Then
                SetColumnValue(Columns.Despacho50_2005, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null Despacho50_2005 becomes 0.
                SetColumnValue(Columns.Despacho50_2005, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The schema gives this column a database default. The getter also turns null into 0, so the
    ''' two cases match here.
    ''' </summary>
    <XmlAttribute("EscalaoAbonoFamilia")> _
    Public Property EscalaoAbonoFamilia() As Integer
        Get
            ' A stored 3 returns 3; a null or a stored 0 returns 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.EscalaoAbonoFamilia)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.EscalaoAbonoFamilia, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for EscalaoAbonoFamilia. It reports only the value held in this record, whatever
    ''' the database default may do elsewhere.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EscalaoAbonoFamiliaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.EscalaoAbonoFamilia).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so a stored level is kept.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.EscalaoAbonoFamilia)
            If Not value Then
                SetColumnValue(Columns.EscalaoAbonoFamilia, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null EscalaoAbonoFamilia becomes 0.
                SetColumnValue(Columns.EscalaoAbonoFamilia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The only string column with a database default. The value is returned as read.
    ''' </summary>
    <XmlAttribute("EscalaoEIniciativas")> _
    Public Property EscalaoEIniciativas() As String
        Get
            ' Returned as read; a null here is passed through, like the other text columns.
            Return GetColumnValue(Of String)(Columns.EscalaoEIniciativas)
        End Get
        Set(ByVal Value As String)
            ' Any string, Nothing included, goes to SetColumnValue unchanged.
            SetColumnValue(Columns.EscalaoEIniciativas, Value)
        End Set
    End Property

    ''' <summary>
    ''' RepresentanteDosPais reads False when null.
    ''' </summary>
    <XmlAttribute("RepresentanteDosPais")> _
    Public Property RepresentanteDosPais() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.RepresentanteDosPais)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.RepresentanteDosPais, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for RepresentanteDosPais.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RepresentanteDosPaisHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.RepresentanteDosPais).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value is kept.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.RepresentanteDosPais)
            If Not value Then
                SetColumnValue(Columns.RepresentanteDosPais, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null RepresentanteDosPais becomes a stored False.
                SetColumnValue(Columns.RepresentanteDosPais, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this column does not touch DataSituacaoDaMatricula; the two are written
    ''' independently.
    ''' </summary>
    <XmlAttribute("Fk_SituacaoDaMatricula")> _
    Public Property Fk_SituacaoDaMatricula() As Integer
        Get
            ' A stored status code comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_SituacaoDaMatricula)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_SituacaoDaMatricula, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_SituacaoDaMatricula.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_SituacaoDaMatriculaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_SituacaoDaMatricula).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched first.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_SituacaoDaMatricula)
            If Not value Then
                SetColumnValue(Columns.Fk_SituacaoDaMatricula, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null status becomes 0.
                SetColumnValue(Columns.Fk_SituacaoDaMatricula, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DataSituacaoDaMatricula reads as 1 January 1900. Check the HasValue flag before
    ''' trusting it.
    ''' </summary>
    <XmlAttribute("DataSituacaoDaMatricula")> _
    Public Property DataSituacaoDaMatricula() As Date
        Get
            ' A stored date is returned unchanged; a null returns the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.DataSituacaoDaMatricula)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.DataSituacaoDaMatricula, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DataSituacaoDaMatricula.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataSituacaoDaMatriculaHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataSituacaoDaMatricula).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so an existing status date is kept.
            Dim canSet = GetColumnValue(Of Date?)(Columns.DataSituacaoDaMatricula)
            If Not value Then
                SetColumnValue(Columns.DataSituacaoDaMatricula, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null status date becomes a real 1900 date once saved.
                SetColumnValue(Columns.DataSituacaoDaMatricula, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CurriculoAlternativo reads False when null.
    ''' </summary>
    <XmlAttribute("CurriculoAlternativo")> _
    Public Property CurriculoAlternativo() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.CurriculoAlternativo)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.CurriculoAlternativo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for CurriculoAlternativo.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CurriculoAlternativoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.CurriculoAlternativo).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Checked first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.CurriculoAlternativo)
            If Not value Then
                SetColumnValue(Columns.CurriculoAlternativo, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null CurriculoAlternativo is written as False.
                SetColumnValue(Columns.CurriculoAlternativo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A missing enrolment date reads as 1900-01-01, so date filters that do not check
    ''' DataMatriculaHasValue count such rows as very old.
    ''' </summary>
    <XmlAttribute("DataMatricula")> _
    Public Property DataMatricula() As Date
        Get
            ' A stored enrolment date is returned unchanged; a null returns the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.DataMatricula)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.DataMatricula, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DataMatricula.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataMatriculaHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataMatricula).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing enrolment date is kept.
            Dim canSet = GetColumnValue(Of Date?)(Columns.DataMatricula)
            If Not value Then
                SetColumnValue(Columns.DataMatricula, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null DataMatricula becomes a stored 1900 date.
                SetColumnValue(Columns.DataMatricula, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' AlunoPIEF reads False when null. NivelPIEF and DataConclusaoPIEF are separate columns with
    ''' their own null handling.
    ''' </summary>
    <XmlAttribute("AlunoPIEF")> _
    Public Property AlunoPIEF() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AlunoPIEF)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AlunoPIEF, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AlunoPIEF.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AlunoPIEFHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AlunoPIEF).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AlunoPIEF)
            If Not value Then
                SetColumnValue(Columns.AlunoPIEF, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AlunoPIEF becomes False.
                SetColumnValue(Columns.AlunoPIEF, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as read; the schema allows up to 100 characters.
    ''' </summary>
    <XmlAttribute("TransitaExtenso")> _
    Public Property TransitaExtenso() As String
        Get
            ' Returned as read, with no substitute for null.
            Return GetColumnValue(Of String)(Columns.TransitaExtenso)
        End Get
        Set(ByVal Value As String)
            ' No length check here; the 100-character limit is only declared in the schema.
            SetColumnValue(Columns.TransitaExtenso, Value)
        End Set
    End Property

    ''' <summary>
    ''' Returned as read; the schema allows up to 100 characters. No format check is made here.
    ''' </summary>
    <XmlAttribute("IDMatriculaMISI")> _
    Public Property IDMatriculaMISI() As String
        Get
            ' Returned as read. A null stays whatever GetColumnValue yields for it.
            Return GetColumnValue(Of String)(Columns.IDMatriculaMISI)
        End Get
        Set(ByVal Value As String)
            ' The value is stored as text with no parsing.
            SetColumnValue(Columns.IDMatriculaMISI, Value)
        End Set
    End Property

    ''' <summary>
    ''' Fk_TipoContratoME reads 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_TipoContratoME")> _
    Public Property Fk_TipoContratoME() As Integer
        Get
            ' A stored code comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_TipoContratoME)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_TipoContratoME, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_TipoContratoME.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoContratoMEHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_TipoContratoME).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing code is kept.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_TipoContratoME)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoContratoME, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_TipoContratoME becomes 0.
                SetColumnValue(Columns.Fk_TipoContratoME, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False.
    ''' </summary>
    <XmlAttribute("EncaminhadoOrganismoEstatal")> _
    Public Property EncaminhadoOrganismoEstatal() As Boolean
        Get
            ' A stored True gives True; a null or a stored False gives False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.EncaminhadoOrganismoEstatal)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.EncaminhadoOrganismoEstatal, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for EncaminhadoOrganismoEstatal.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EncaminhadoOrganismoEstatalHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.EncaminhadoOrganismoEstatal).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.EncaminhadoOrganismoEstatal)
            If Not value Then
                SetColumnValue(Columns.EncaminhadoOrganismoEstatal, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null value becomes a stored False.
                SetColumnValue(Columns.EncaminhadoOrganismoEstatal, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' EncaminhadoEncEdc reads False when null.
    ''' </summary>
    <XmlAttribute("EncaminhadoEncEdc")> _
    Public Property EncaminhadoEncEdc() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.EncaminhadoEncEdc)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.EncaminhadoEncEdc, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for EncaminhadoEncEdc.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EncaminhadoEncEdcHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.EncaminhadoEncEdc).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched before any write.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.EncaminhadoEncEdc)
            If Not value Then
                SetColumnValue(Columns.EncaminhadoEncEdc, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null EncaminhadoEncEdc is written as False.
                SetColumnValue(Columns.EncaminhadoEncEdc, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null EncaminhadoInicio reads as 1900-01-01.
    ''' </summary>
    <XmlAttribute("EncaminhadoInicio")> _
    Public Property EncaminhadoInicio() As Date
        Get
            ' A stored start date is returned unchanged; a null returns the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.EncaminhadoInicio)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.EncaminhadoInicio, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for EncaminhadoInicio.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EncaminhadoInicioHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.EncaminhadoInicio).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so an existing start date is kept.
            Dim canSet = GetColumnValue(Of Date?)(Columns.EncaminhadoInicio)
            If Not value Then
                SetColumnValue(Columns.EncaminhadoInicio, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null start date becomes a stored 1900 date.
                SetColumnValue(Columns.EncaminhadoInicio, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null EncaminhadoValidade also reads as 1900-01-01. No check here keeps it on or after
    ''' EncaminhadoInicio.
    ''' </summary>
    <XmlAttribute("EncaminhadoValidade")> _
    Public Property EncaminhadoValidade() As Date
        Get
            ' A stored date comes back unchanged; a null comes back as the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.EncaminhadoValidade)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.EncaminhadoValidade, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for EncaminhadoValidade.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EncaminhadoValidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.EncaminhadoValidade).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing validity date survives.
            Dim canSet = GetColumnValue(Of Date?)(Columns.EncaminhadoValidade)
            If Not value Then
                SetColumnValue(Columns.EncaminhadoValidade, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null EncaminhadoValidade becomes a stored 1900 date.
                SetColumnValue(Columns.EncaminhadoValidade, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double; a null reads as 0.0. CapitacaoAgregadoFamiliarHasValue separates a missing figure
    ''' from a zero one.
    ''' </summary>
    <XmlAttribute("CapitacaoAgregadoFamiliar")> _
    Public Property CapitacaoAgregadoFamiliar() As Double
        Get
            ' A stored 312.5 returns 312.5; a null returns 0.
            Dim result = GetColumnValue(Of Double?)(Columns.CapitacaoAgregadoFamiliar)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Double)
            SetColumnValue(Columns.CapitacaoAgregadoFamiliar, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for CapitacaoAgregadoFamiliar.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CapitacaoAgregadoFamiliarHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.CapitacaoAgregadoFamiliar).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored figure is not replaced.
            Dim canSet = GetColumnValue(Of Double?)(Columns.CapitacaoAgregadoFamiliar)
            If Not value Then
                SetColumnValue(Columns.CapitacaoAgregadoFamiliar, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null CapitacaoAgregadoFamiliar becomes a stored 0.
                SetColumnValue(Columns.CapitacaoAgregadoFamiliar, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DataInicioContrato reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("DataInicioContrato")> _
    Public Property DataInicioContrato() As Date
        Get
            ' A stored contract start date is returned unchanged; a null returns the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.DataInicioContrato)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.DataInicioContrato, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DataInicioContrato.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataInicioContratoHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataInicioContrato).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Checked first so an existing date is kept.
            Dim canSet = GetColumnValue(Of Date?)(Columns.DataInicioContrato)
            If Not value Then
                SetColumnValue(Columns.DataInicioContrato, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null DataInicioContrato becomes a stored 1900 date.
                SetColumnValue(Columns.DataInicioContrato, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' DelegadoTurma reads False when null.
    ''' </summary>
    <XmlAttribute("DelegadoTurma")> _
    Public Property DelegadoTurma() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.DelegadoTurma)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.DelegadoTurma, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DelegadoTurma.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DelegadoTurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.DelegadoTurma).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.DelegadoTurma)
            If Not value Then
                SetColumnValue(Columns.DelegadoTurma, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null DelegadoTurma is written as False.
                SetColumnValue(Columns.DelegadoTurma, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' SubdelegadoTurma reads False when null. This class does not stop it and DelegadoTurma from
    ''' both being True.
    ''' </summary>
    <XmlAttribute("SubdelegadoTurma")> _
    Public Property SubdelegadoTurma() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.SubdelegadoTurma)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.SubdelegadoTurma, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for SubdelegadoTurma.
    ''' </summary>
    <XmlIgnore()> _
    Public Property SubdelegadoTurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.SubdelegadoTurma).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.SubdelegadoTurma)
            If Not value Then
                SetColumnValue(Columns.SubdelegadoTurma, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null SubdelegadoTurma becomes False.
                SetColumnValue(Columns.SubdelegadoTurma, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False.
    ''' </summary>
    <XmlAttribute("AdmitidoExameCasosEspeciais")> _
    Public Property AdmitidoExameCasosEspeciais() As Boolean
        Get
            ' A stored True gives True; a null or a stored False gives False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AdmitidoExameCasosEspeciais)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AdmitidoExameCasosEspeciais, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AdmitidoExameCasosEspeciais.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AdmitidoExameCasosEspeciaisHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AdmitidoExameCasosEspeciais).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value is kept.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AdmitidoExameCasosEspeciais)
            If Not value Then
                SetColumnValue(Columns.AdmitidoExameCasosEspeciais, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null value becomes a stored False.
                SetColumnValue(Columns.AdmitidoExameCasosEspeciais, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_AlineaAverbamento reads 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_AlineaAverbamento")> _
    Public Property Fk_AlineaAverbamento() As Integer
        Get
            ' A stored code comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_AlineaAverbamento)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_AlineaAverbamento, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_AlineaAverbamento.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlineaAverbamentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_AlineaAverbamento).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched first.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_AlineaAverbamento)
            If Not value Then
                SetColumnValue(Columns.Fk_AlineaAverbamento, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_AlineaAverbamento becomes 0.
                SetColumnValue(Columns.Fk_AlineaAverbamento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps the database column "CEI"; the property and XML name use the spelling Cei. A null reads
    ''' as False.
    ''' </summary>
    <XmlAttribute("Cei")> _
    Public Property Cei() As Boolean
        Get
            ' Columns.Cei holds "CEI", so this reads the CEI column. A stored True gives True;
            ' otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.Cei)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.Cei, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for the CEI column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CeiHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Cei).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.Cei)
            If Not value Then
                SetColumnValue(Columns.Cei, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null CEI becomes a stored False.
                SetColumnValue(Columns.Cei, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DataConclusaoPIEF reads as 1900-01-01.
    ''' </summary>
    <XmlAttribute("DataConclusaoPIEF")> _
    Public Property DataConclusaoPIEF() As Date
        Get
            ' A stored completion date is returned unchanged; a null returns the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.DataConclusaoPIEF)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.DataConclusaoPIEF, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DataConclusaoPIEF.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataConclusaoPIEFHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataConclusaoPIEF).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing date is kept.
            Dim canSet = GetColumnValue(Of Date?)(Columns.DataConclusaoPIEF)
            If Not value Then
                SetColumnValue(Columns.DataConclusaoPIEF, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null DataConclusaoPIEF becomes a stored 1900 date.
                SetColumnValue(Columns.DataConclusaoPIEF, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' ExportaAlunoMISI reads False when null. A caller selecting rows to export on this flag
    ''' treats null and false alike unless it checks ExportaAlunoMISIHasValue.
    ''' </summary>
    <XmlAttribute("ExportaAlunoMISI")> _
    Public Property ExportaAlunoMISI() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.ExportaAlunoMISI)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.ExportaAlunoMISI, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for ExportaAlunoMISI.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ExportaAlunoMISIHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.ExportaAlunoMISI).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.ExportaAlunoMISI)
            If Not value Then
                SetColumnValue(Columns.ExportaAlunoMISI, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null ExportaAlunoMISI becomes False.
                SetColumnValue(Columns.ExportaAlunoMISI, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as read; the schema caps it at 8000 characters.
    ''' </summary>
    <XmlAttribute("Extra")> _
    Public Property Extra() As String
        Get
            ' Returned as read, with no substitute for null.
            Return GetColumnValue(Of String)(Columns.Extra)
        End Get
        Set(ByVal Value As String)
            ' Any string goes to SetColumnValue unchanged; the 8000-character limit is only
            ' declared in the schema.
            SetColumnValue(Columns.Extra, Value)
        End Set
    End Property

    ''' <summary>
    ''' EnsinoArtisticoIntegrado reads False when null.
    ''' </summary>
    <XmlAttribute("EnsinoArtisticoIntegrado")> _
    Public Property EnsinoArtisticoIntegrado() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.EnsinoArtisticoIntegrado)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.EnsinoArtisticoIntegrado, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for EnsinoArtisticoIntegrado.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EnsinoArtisticoIntegradoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.EnsinoArtisticoIntegrado).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.EnsinoArtisticoIntegrado)
            If Not value Then
                SetColumnValue(Columns.EnsinoArtisticoIntegrado, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null value becomes a stored False.
                SetColumnValue(Columns.EnsinoArtisticoIntegrado, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False.
    ''' </summary>
    <XmlAttribute("AlunoComEnsinoArticulado")> _
    Public Property AlunoComEnsinoArticulado() As Boolean
        Get
            ' A stored True gives True; a null or a stored False gives False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AlunoComEnsinoArticulado)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AlunoComEnsinoArticulado, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AlunoComEnsinoArticulado.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AlunoComEnsinoArticuladoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AlunoComEnsinoArticulado).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value is kept.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AlunoComEnsinoArticulado)
            If Not value Then
                SetColumnValue(Columns.AlunoComEnsinoArticulado, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AlunoComEnsinoArticulado becomes False.
                SetColumnValue(Columns.AlunoComEnsinoArticulado, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ReduzTurma is held as Integer, not Boolean; a null reads as 0.
    ''' </summary>
    <XmlAttribute("ReduzTurma")> _
    Public Property ReduzTurma() As Integer
        Get
            ' A stored 2 returns 2; a null returns 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.ReduzTurma)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.ReduzTurma, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for ReduzTurma.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ReduzTurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.ReduzTurma).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched before any write.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.ReduzTurma)
            If Not value Then
                SetColumnValue(Columns.ReduzTurma, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null ReduzTurma becomes 0.
                SetColumnValue(Columns.ReduzTurma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps the database column "AEC" under the spelling Aec. A null reads as False.
    ''' </summary>
    <XmlAttribute("Aec")> _
    Public Property Aec() As Boolean
        Get
            ' Columns.Aec holds "AEC". A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.Aec)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.Aec, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for the AEC column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AecHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Aec).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Checked first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.Aec)
            If Not value Then
                SetColumnValue(Columns.Aec, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AEC becomes a stored False.
                SetColumnValue(Columns.Aec, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NivelPIEF is an Integer column; a null reads as 0.
    ''' </summary>
    <XmlAttribute("NivelPIEF")> _
    Public Property NivelPIEF() As Integer
        Get
            ' A stored level comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.NivelPIEF)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.NivelPIEF, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for NivelPIEF.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NivelPIEFHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.NivelPIEF).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so an existing level is kept.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.NivelPIEF)
            If Not value Then
                SetColumnValue(Columns.NivelPIEF, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null NivelPIEF becomes 0.
                SetColumnValue(Columns.NivelPIEF, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' AutorizaSairAcompanhado reads False when null.
    ''' </summary>
    <XmlAttribute("AutorizaSairAcompanhado")> _
    Public Property AutorizaSairAcompanhado() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AutorizaSairAcompanhado)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AutorizaSairAcompanhado, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AutorizaSairAcompanhado.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AutorizaSairAcompanhadoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AutorizaSairAcompanhado).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched first.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AutorizaSairAcompanhado)
            If Not value Then
                SetColumnValue(Columns.AutorizaSairAcompanhado, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null value becomes a stored False.
                SetColumnValue(Columns.AutorizaSairAcompanhado, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' AutorizaSairFuros reads False when null.
    ''' </summary>
    <XmlAttribute("AutorizaSairFuros")> _
    Public Property AutorizaSairFuros() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AutorizaSairFuros)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AutorizaSairFuros, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AutorizaSairFuros.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AutorizaSairFurosHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AutorizaSairFuros).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AutorizaSairFuros)
            If Not value Then
                SetColumnValue(Columns.AutorizaSairFuros, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AutorizaSairFuros becomes False.
                SetColumnValue(Columns.AutorizaSairFuros, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' AutorizaSairIntervalos reads False when null. Each AutorizaSair column is read and written
    ''' independently.
    ''' </summary>
    <XmlAttribute("AutorizaSairIntervalos")> _
    Public Property AutorizaSairIntervalos() As Boolean
        Get
            ' A stored True gives True; a null or a stored False gives False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.AutorizaSairIntervalos)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AutorizaSairIntervalos, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AutorizaSairIntervalos.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AutorizaSairIntervalosHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.AutorizaSairIntervalos).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so a stored value is kept.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.AutorizaSairIntervalos)
            If Not value Then
                SetColumnValue(Columns.AutorizaSairIntervalos, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AutorizaSairIntervalos becomes a stored False.
                SetColumnValue(Columns.AutorizaSairIntervalos, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DataAlteracaoEscalao reads as 1900-01-01. Nothing here updates it when an Escalao
    ''' column changes.
    ''' </summary>
    <XmlAttribute("DataAlteracaoEscalao")> _
    Public Property DataAlteracaoEscalao() As Date
        Get
            ' A stored date is returned unchanged; a null returns the 1900 date.
            Dim result = GetColumnValue(Of Date?)(Columns.DataAlteracaoEscalao)
            Return If(result.Equals(Nothing), New DateTime(1900, 1, 1), result)
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.DataAlteracaoEscalao, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DataAlteracaoEscalao.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataAlteracaoEscalaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DataAlteracaoEscalao).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before any write.
            Dim canSet = GetColumnValue(Of Date?)(Columns.DataAlteracaoEscalao)
            If Not value Then
                SetColumnValue(Columns.DataAlteracaoEscalao, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null DataAlteracaoEscalao becomes a stored 1900 date.
                SetColumnValue(Columns.DataAlteracaoEscalao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' EnsinoArtisticoSupletivo reads False when null.
    ''' </summary>
    <XmlAttribute("EnsinoArtisticoSupletivo")> _
    Public Property EnsinoArtisticoSupletivo() As Boolean
        Get
            ' A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.EnsinoArtisticoSupletivo)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.EnsinoArtisticoSupletivo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for EnsinoArtisticoSupletivo.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EnsinoArtisticoSupletivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.EnsinoArtisticoSupletivo).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.EnsinoArtisticoSupletivo)
            If Not value Then
                SetColumnValue(Columns.EnsinoArtisticoSupletivo, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null value becomes a stored False.
                SetColumnValue(Columns.EnsinoArtisticoSupletivo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_Instrumento reads 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_Instrumento")> _
    Public Property Fk_Instrumento() As Integer
        Get
            ' A stored code comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Instrumento)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_Instrumento, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_Instrumento.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_InstrumentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Instrumento).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing code is kept.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_Instrumento)
            If Not value Then
                SetColumnValue(Columns.Fk_Instrumento, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_Instrumento becomes 0.
                SetColumnValue(Columns.Fk_Instrumento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_EscolaRegular reads 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_EscolaRegular")> _
    Public Property Fk_EscolaRegular() As Integer
        Get
            ' A stored school id comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_EscolaRegular)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_EscolaRegular, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_EscolaRegular.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaRegularHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_EscolaRegular).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is checked first.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_EscolaRegular)
            If Not value Then
                SetColumnValue(Columns.Fk_EscolaRegular, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_EscolaRegular becomes 0.
                SetColumnValue(Columns.Fk_EscolaRegular, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_TipoEnsino reads 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_TipoEnsino")> _
    Public Property Fk_TipoEnsino() As Integer
        Get
            ' A stored code comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_TipoEnsino)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_TipoEnsino, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_TipoEnsino.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoEnsinoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_TipoEnsino).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so an existing code is kept.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_TipoEnsino)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoEnsino, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_TipoEnsino becomes 0.
                SetColumnValue(Columns.Fk_TipoEnsino, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_AnoRegular reads 0 when null.
    ''' </summary>
    <XmlAttribute("Fk_AnoRegular")> _
    Public Property Fk_AnoRegular() As Integer
        Get
            ' A stored year id comes back as is; a null comes back as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_AnoRegular)
            Return If(result.Equals(Nothing), 0, result)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_AnoRegular, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for FK_AnoRegular.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AnoRegularHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_AnoRegular).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Fetched first so an existing value survives.
            Dim canSet = GetColumnValue(Of Integer?)(Columns.Fk_AnoRegular)
            If Not value Then
                SetColumnValue(Columns.Fk_AnoRegular, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null FK_AnoRegular becomes 0.
                SetColumnValue(Columns.Fk_AnoRegular, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as read; the schema allows up to 255 characters.
    ''' </summary>
    <XmlAttribute("TurmaRegular")> _
    Public Property TurmaRegular() As String
        Get
            ' Returned as read, with no substitute for null.
            Return GetColumnValue(Of String)(Columns.TurmaRegular)
        End Get
        Set(ByVal Value As String)
            ' No length check before SetColumnValue; the 255-character limit is only declared in
            ' the schema.
            SetColumnValue(Columns.TurmaRegular, Value)
        End Set
    End Property

    ''' <summary>
    ''' Returned as read; the schema allows up to 50 characters.
    ''' </summary>
    <XmlAttribute("EscalaoAlternativo1")> _
    Public Property EscalaoAlternativo1() As String
        Get
            ' Returned as read; a null is passed through.
            Return GetColumnValue(Of String)(Columns.EscalaoAlternativo1)
        End Get
        Set(ByVal Value As String)
            ' Any string goes to SetColumnValue unchanged.
            SetColumnValue(Columns.EscalaoAlternativo1, Value)
        End Set
    End Property

    ''' <summary>
    ''' Same 50-character column type as EscalaoAlternativo1, read and written independently.
    ''' </summary>
    <XmlAttribute("EscalaoAlternativo2")> _
    Public Property EscalaoAlternativo2() As String
        Get
            ' Returned as read, like EscalaoAlternativo1.
            Return GetColumnValue(Of String)(Columns.EscalaoAlternativo2)
        End Get
        Set(ByVal Value As String)
            ' Written without reading or changing EscalaoAlternativo1.
            SetColumnValue(Columns.EscalaoAlternativo2, Value)
        End Set
    End Property

    ''' <summary>
    ''' Maps the database column "CAF" under the spelling Caf. A null reads as False.
    ''' </summary>
    <XmlAttribute("Caf")> _
    Public Property Caf() As Boolean
        Get
            ' Columns.Caf holds "CAF". A stored True gives True; otherwise False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.Caf)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.Caf, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for the CAF column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CafHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Caf).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Read first so a stored value survives.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.Caf)
            If Not value Then
                SetColumnValue(Columns.Caf, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null CAF becomes a stored False.
                SetColumnValue(Columns.Caf, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps the database column "AAAF" under the spelling Aaaf. A null reads as False.
    ''' </summary>
    <XmlAttribute("Aaaf")> _
    Public Property Aaaf() As Boolean
        Get
            ' Columns.Aaaf holds "AAAF", the last column. A stored True gives True; otherwise
            ' False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.Aaaf)
            Return If(result.Equals(Nothing), False, result)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.Aaaf, Value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for the AAAF column, the last HasValue member in the class.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AaafHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Aaaf).Equals(Nothing) = False Then
                Return True
            End If

            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The current value is fetched before any write.
            Dim canSet = GetColumnValue(Of Boolean?)(Columns.Aaaf)
            If Not value Then
                SetColumnValue(Columns.Aaaf, Nothing)
            ElseIf value And canSet.Equals(Nothing) Then
                ' A null AAAF becomes a stored False.
                SetColumnValue(Columns.Aaaf, False)
            End If
        End Set
    End Property

#End Region

#Region " Shared Methods "

    ''' <summary>
    ''' Inserts one enrolment from positional arguments in schema order, with PK_Matricula left out.
    ''' Integer, Boolean, Double and Date parameters cannot be Nothing, so this path always writes
    ''' 0, False, a number or a date into those columns and never a NULL. Only the String columns
    ''' can end up null. Many neighbouring parameters share a type, so two swapped Integer or
    ''' Boolean arguments compile and land in the wrong columns.
    ''' </summary>
    Public Shared Overloads Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_Turma As Integer, ByVal varNumeroOrdemTurma As Integer, ByVal varFk_EncarregadoEducacao As Integer, ByVal varObservacoes As String, ByVal varAutorizaSairLivre As Boolean, ByVal varAutorizaSairAlmoco As Boolean, ByVal varAutorizaSairTempo As Boolean, ByVal varTrabalhadorEstudante As Boolean, ByVal varEscalaoAse As String, ByVal varUsaTransporte As Boolean, ByVal varZona As Integer, ByVal varTemComputador As Boolean, ByVal varTemInternet As Boolean, ByVal varHorasApoio As Double, ByVal varAbandonouApoio As Boolean, ByVal varActividadeOrientacao As Boolean, ByVal varHorasActividade As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_Nivel As Integer, ByVal varAlunoComNEE As Boolean, ByVal varFk_AnoNaTurma As Integer, ByVal varHorasSPO As Double, ByVal varNaoSujeitoAvaliacao As Boolean, ByVal varFk_MotivoNaoSujeitoAvaliacao As Integer, ByVal varDespacho50_2005 As Integer, ByVal varEscalaoAbonoFamilia As Integer, ByVal varEscalaoEIniciativas As String, ByVal varRepresentanteDosPais As Boolean, ByVal varFk_SituacaoDaMatricula As Integer, ByVal varDataSituacaoDaMatricula As Date, ByVal varCurriculoAlternativo As Boolean, ByVal varDataMatricula As Date, ByVal varAlunoPIEF As Boolean, ByVal varTransitaExtenso As String, ByVal varIDMatriculaMISI As String, ByVal varFk_TipoContratoME As Integer, ByVal varEncaminhadoOrganismoEstatal As Boolean, ByVal varEncaminhadoEncEdc As Boolean, ByVal varEncaminhadoInicio As Date, ByVal varEncaminhadoValidade As Date, ByVal varCapitacaoAgregadoFamiliar As Double, ByVal varDataInicioContrato As Date, ByVal varDelegadoTurma As Boolean, ByVal varSubdelegadoTurma As Boolean, ByVal varAdmitidoExameCasosEspeciais As Boolean, ByVal varFk_AlineaAverbamento As Integer, ByVal varCei As Boolean, ByVal varDataConclusaoPIEF As Date, ByVal varExportaAlunoMISI As Boolean, ByVal varExtra As String, ByVal varEnsinoArtisticoIntegrado As Boolean, ByVal varAlunoComEnsinoArticulado As Boolean, ByVal varReduzTurma As Integer, ByVal varAec As Boolean, ByVal varNivelPIEF As Integer, ByVal varAutorizaSairAcompanhado As Boolean, ByVal varAutorizaSairFuros As Boolean, ByVal varAutorizaSairIntervalos As Boolean, ByVal varDataAlteracaoEscalao As Date, ByVal varEnsinoArtisticoSupletivo As Boolean, ByVal varFk_Instrumento As Integer, ByVal varFk_EscolaRegular As Integer, ByVal varFk_TipoEnsino As Integer, ByVal varFk_AnoRegular As Integer, ByVal varTurmaRegular As String, ByVal varEscalaoAlternativo1 As String, ByVal varEscalaoAlternativo2 As String, ByVal varCaf As Boolean, ByVal varAaaf As Boolean)
        ' The parameterless constructor applies defaults and marks the record new, which makes the
        ' Save below an insert.
        Dim item As New Matricula()

        ' Pk_Matricula is not assigned because the column is an identity, and the database
        ' supplies its value.
        item.Fk_Aluno = varFk_Aluno
        ' Assignments follow the parameter order. Example of a swap: passing a class id of 9 and
        ' an ordinal of 4 in each other's places stores FK_Turma 4 and NumeroOrdemTurma 9.
        item.Fk_Turma = varFk_Turma
        item.NumeroOrdemTurma = varNumeroOrdemTurma
        item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
        ' Observacoes is a String, so Nothing here reaches SetColumnValue as Nothing. The
        ' value-typed assignments around it cannot carry a null.
        item.Observacoes = varObservacoes
        item.AutorizaSairLivre = varAutorizaSairLivre
        item.AutorizaSairAlmoco = varAutorizaSairAlmoco
        item.AutorizaSairTempo = varAutorizaSairTempo
        item.TrabalhadorEstudante = varTrabalhadorEstudante
        item.EscalaoAse = varEscalaoAse
        item.UsaTransporte = varUsaTransporte
        item.Zona = varZona
        item.TemComputador = varTemComputador
        item.TemInternet = varTemInternet
        item.HorasApoio = varHorasApoio
        item.AbandonouApoio = varAbandonouApoio
        item.ActividadeOrientacao = varActividadeOrientacao
        item.HorasActividade = varHorasActividade
        ' CreatedOn always receives a real date here. If the caller passes Date's default value,
        ' that value is stored, not NULL and not the 1900 date the getter uses for null.
        item.CreatedOn = varCreatedOn
        ' CreatedBy is written from this argument. The user name that Save receives at the end of
        ' the method is a separate value.
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_Nivel = varFk_Nivel
        item.AlunoComNEE = varAlunoComNEE
        item.Fk_AnoNaTurma = varFk_AnoNaTurma
        item.HorasSPO = varHorasSPO
        item.NaoSujeitoAvaliacao = varNaoSujeitoAvaliacao
        item.Fk_MotivoNaoSujeitoAvaliacao = varFk_MotivoNaoSujeitoAvaliacao
        item.Despacho50_2005 = varDespacho50_2005
        ' The argument is written over whatever SetDefaults set for EscalaoAbonoFamilia.
        item.EscalaoAbonoFamilia = varEscalaoAbonoFamilia
        ' EscalaoEIniciativas also carries a DefaultSetting, and the argument likewise replaces
        ' whatever the constructor set.
        item.EscalaoEIniciativas = varEscalaoEIniciativas
        item.RepresentanteDosPais = varRepresentanteDosPais
        item.Fk_SituacaoDaMatricula = varFk_SituacaoDaMatricula
        item.DataSituacaoDaMatricula = varDataSituacaoDaMatricula
        item.CurriculoAlternativo = varCurriculoAlternativo
        ' DataMatricula is written as passed. Nothing here compares it with
        ' DataSituacaoDaMatricula or any other date.
        item.DataMatricula = varDataMatricula
        item.AlunoPIEF = varAlunoPIEF
        item.TransitaExtenso = varTransitaExtenso
        item.IDMatriculaMISI = varIDMatriculaMISI
        item.Fk_TipoContratoME = varFk_TipoContratoME
        item.EncaminhadoOrganismoEstatal = varEncaminhadoOrganismoEstatal
        item.EncaminhadoEncEdc = varEncaminhadoEncEdc
        item.EncaminhadoInicio = varEncaminhadoInicio
        ' EncaminhadoValidade is written independently of EncaminhadoInicio, so a validity date
        ' before the start date is stored as given.
        item.EncaminhadoValidade = varEncaminhadoValidade
        item.CapitacaoAgregadoFamiliar = varCapitacaoAgregadoFamiliar
        item.DataInicioContrato = varDataInicioContrato
        item.DelegadoTurma = varDelegadoTurma
        item.SubdelegadoTurma = varSubdelegadoTurma
        item.AdmitidoExameCasosEspeciais = varAdmitidoExameCasosEspeciais
        item.Fk_AlineaAverbamento = varFk_AlineaAverbamento
        item.Cei = varCei
        item.DataConclusaoPIEF = varDataConclusaoPIEF
        item.ExportaAlunoMISI = varExportaAlunoMISI
        item.Extra = varExtra
        item.EnsinoArtisticoIntegrado = varEnsinoArtisticoIntegrado
        item.AlunoComEnsinoArticulado = varAlunoComEnsinoArticulado
        item.ReduzTurma = varReduzTurma
        item.Aec = varAec
        item.NivelPIEF = varNivelPIEF
        item.AutorizaSairAcompanhado = varAutorizaSairAcompanhado
        item.AutorizaSairFuros = varAutorizaSairFuros
        item.AutorizaSairIntervalos = varAutorizaSairIntervalos
        item.DataAlteracaoEscalao = varDataAlteracaoEscalao
        item.EnsinoArtisticoSupletivo = varEnsinoArtisticoSupletivo
        item.Fk_Instrumento = varFk_Instrumento
        item.Fk_EscolaRegular = varFk_EscolaRegular
        item.Fk_TipoEnsino = varFk_TipoEnsino
        item.Fk_AnoRegular = varFk_AnoRegular
        item.TurmaRegular = varTurmaRegular
        item.EscalaoAlternativo1 = varEscalaoAlternativo1
        item.EscalaoAlternativo2 = varEscalaoAlternativo2
        item.Caf = varCaf
        ' Aaaf is the last assignment, matching AAAF as the last column. After this line every
        ' column except Pk_Matricula has been given a value.
        item.Aaaf = varAaaf

        ' The acting user's name comes from the web request when one is in progress. Otherwise it
        ' comes from the thread principal, so the helper can also run outside a request.
        If HttpContext.Current IsNot Nothing Then
            ' Inside a web request, the request user's name is the one handed to Save for this
            ' insert.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' With no request, for example in a background job or a test, the thread principal's
            ' name is used instead.
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row whose PK_Matricula equals varPk_Matricula, writing every argument into
    ''' its column. The stored row is never read first, so any column the caller does not mean to
    ''' change must be passed its current value. That includes CreatedOn and CreatedBy. The
    ''' value-typed parameters cannot be Nothing, so a column that was NULL becomes 0, False or the
    ''' passed date after this call. The arguments follow the schema order and are positional. Many
    ''' share a type, so swapping two of them still compiles.
    ''' </summary>
    Public Shared Overloads Sub Update(ByVal varPk_Matricula As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_Turma As Integer, ByVal varNumeroOrdemTurma As Integer, ByVal varFk_EncarregadoEducacao As Integer, ByVal varObservacoes As String, ByVal varAutorizaSairLivre As Boolean, ByVal varAutorizaSairAlmoco As Boolean, ByVal varAutorizaSairTempo As Boolean, ByVal varTrabalhadorEstudante As Boolean, ByVal varEscalaoAse As String, ByVal varUsaTransporte As Boolean, ByVal varZona As Integer, ByVal varTemComputador As Boolean, ByVal varTemInternet As Boolean, ByVal varHorasApoio As Double, ByVal varAbandonouApoio As Boolean, ByVal varActividadeOrientacao As Boolean, ByVal varHorasActividade As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_Nivel As Integer, ByVal varAlunoComNEE As Boolean, ByVal varFk_AnoNaTurma As Integer, ByVal varHorasSPO As Double, ByVal varNaoSujeitoAvaliacao As Boolean, ByVal varFk_MotivoNaoSujeitoAvaliacao As Integer, ByVal varDespacho50_2005 As Integer, ByVal varEscalaoAbonoFamilia As Integer, ByVal varEscalaoEIniciativas As String, ByVal varRepresentanteDosPais As Boolean, ByVal varFk_SituacaoDaMatricula As Integer, ByVal varDataSituacaoDaMatricula As Date, ByVal varCurriculoAlternativo As Boolean, ByVal varDataMatricula As Date, ByVal varAlunoPIEF As Boolean, ByVal varTransitaExtenso As String, ByVal varIDMatriculaMISI As String, ByVal varFk_TipoContratoME As Integer, ByVal varEncaminhadoOrganismoEstatal As Boolean, ByVal varEncaminhadoEncEdc As Boolean, ByVal varEncaminhadoInicio As Date, ByVal varEncaminhadoValidade As Date, ByVal varCapitacaoAgregadoFamiliar As Double, ByVal varDataInicioContrato As Date, ByVal varDelegadoTurma As Boolean, ByVal varSubdelegadoTurma As Boolean, ByVal varAdmitidoExameCasosEspeciais As Boolean, ByVal varFk_AlineaAverbamento As Integer, ByVal varCei As Boolean, ByVal varDataConclusaoPIEF As Date, ByVal varExportaAlunoMISI As Boolean, ByVal varExtra As String, ByVal varEnsinoArtisticoIntegrado As Boolean, ByVal varAlunoComEnsinoArticulado As Boolean, ByVal varReduzTurma As Integer, ByVal varAec As Boolean, ByVal varNivelPIEF As Integer, ByVal varAutorizaSairAcompanhado As Boolean, ByVal varAutorizaSairFuros As Boolean, ByVal varAutorizaSairIntervalos As Boolean, ByVal varDataAlteracaoEscalao As Date, ByVal varEnsinoArtisticoSupletivo As Boolean, ByVal varFk_Instrumento As Integer, ByVal varFk_EscolaRegular As Integer, ByVal varFk_TipoEnsino As Integer, ByVal varFk_AnoRegular As Integer, ByVal varTurmaRegular As String, ByVal varEscalaoAlternativo1 As String, ByVal varEscalaoAlternativo2 As String, ByVal varCaf As Boolean, ByVal varAaaf As Boolean)
        ' A fresh object rather than a loaded one, so no database read happens before the write.
        Dim item As New Matricula()

        ' The key is the only thing that picks which row the update touches.
        item.Pk_Matricula = varPk_Matricula
        ' From here on every column is overwritten with its argument. Passing back a value read
        ' earlier is the only way to keep it unchanged.
        item.Fk_Aluno = varFk_Aluno
        item.Fk_Turma = varFk_Turma
        item.NumeroOrdemTurma = varNumeroOrdemTurma
        item.Fk_EncarregadoEducacao = varFk_EncarregadoEducacao
        item.Observacoes = varObservacoes
        item.AutorizaSairLivre = varAutorizaSairLivre
        item.AutorizaSairAlmoco = varAutorizaSairAlmoco
        item.AutorizaSairTempo = varAutorizaSairTempo
        item.TrabalhadorEstudante = varTrabalhadorEstudante
        item.EscalaoAse = varEscalaoAse
        item.UsaTransporte = varUsaTransporte
        item.Zona = varZona
        item.TemComputador = varTemComputador
        item.TemInternet = varTemInternet
        item.HorasApoio = varHorasApoio
        item.AbandonouApoio = varAbandonouApoio
        item.ActividadeOrientacao = varActividadeOrientacao
        item.HorasActividade = varHorasActividade
        ' CreatedOn and CreatedBy are assigned like any other field. Passing the current time here
        ' replaces the row's original creation time.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        ' ModifiedOn comes from the argument; this method does not compute it.
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_Nivel = varFk_Nivel
        item.AlunoComNEE = varAlunoComNEE
        item.Fk_AnoNaTurma = varFk_AnoNaTurma
        item.HorasSPO = varHorasSPO
        item.NaoSujeitoAvaliacao = varNaoSujeitoAvaliacao
        item.Fk_MotivoNaoSujeitoAvaliacao = varFk_MotivoNaoSujeitoAvaliacao
        item.Despacho50_2005 = varDespacho50_2005
        ' A row whose EscalaoAbonoFamilia was null ends up holding the passed number, for example
        ' 0.
        item.EscalaoAbonoFamilia = varEscalaoAbonoFamilia
        item.EscalaoEIniciativas = varEscalaoEIniciativas
        item.RepresentanteDosPais = varRepresentanteDosPais
        item.Fk_SituacaoDaMatricula = varFk_SituacaoDaMatricula
        item.DataSituacaoDaMatricula = varDataSituacaoDaMatricula
        item.CurriculoAlternativo = varCurriculoAlternativo
        item.DataMatricula = varDataMatricula
        item.AlunoPIEF = varAlunoPIEF
        item.TransitaExtenso = varTransitaExtenso
        item.IDMatriculaMISI = varIDMatriculaMISI
        item.Fk_TipoContratoME = varFk_TipoContratoME
        item.EncaminhadoOrganismoEstatal = varEncaminhadoOrganismoEstatal
        item.EncaminhadoEncEdc = varEncaminhadoEncEdc
        item.EncaminhadoInicio = varEncaminhadoInicio
        item.EncaminhadoValidade = varEncaminhadoValidade
        item.CapitacaoAgregadoFamiliar = varCapitacaoAgregadoFamiliar
        item.DataInicioContrato = varDataInicioContrato
        item.DelegadoTurma = varDelegadoTurma
        item.SubdelegadoTurma = varSubdelegadoTurma
        item.AdmitidoExameCasosEspeciais = varAdmitidoExameCasosEspeciais
        item.Fk_AlineaAverbamento = varFk_AlineaAverbamento
        item.Cei = varCei
        item.DataConclusaoPIEF = varDataConclusaoPIEF
        item.ExportaAlunoMISI = varExportaAlunoMISI
        item.Extra = varExtra
        item.EnsinoArtisticoIntegrado = varEnsinoArtisticoIntegrado
        item.AlunoComEnsinoArticulado = varAlunoComEnsinoArticulado
        item.ReduzTurma = varReduzTurma
        item.Aec = varAec
        item.NivelPIEF = varNivelPIEF
        item.AutorizaSairAcompanhado = varAutorizaSairAcompanhado
        item.AutorizaSairFuros = varAutorizaSairFuros
        item.AutorizaSairIntervalos = varAutorizaSairIntervalos
        item.DataAlteracaoEscalao = varDataAlteracaoEscalao
        item.EnsinoArtisticoSupletivo = varEnsinoArtisticoSupletivo
        item.Fk_Instrumento = varFk_Instrumento
        item.Fk_EscolaRegular = varFk_EscolaRegular
        item.Fk_TipoEnsino = varFk_TipoEnsino
        item.Fk_AnoRegular = varFk_AnoRegular
        item.TurmaRegular = varTurmaRegular
        item.EscalaoAlternativo1 = varEscalaoAlternativo1
        item.EscalaoAlternativo2 = varEscalaoAlternativo2
        item.Caf = varCaf
        ' After this line all 74 columns, key included, hold values taken from the arguments.
        item.Aaaf = varAaaf

        ' This must come after the property assignments and after the constructor's MarkNew, and
        ' before Save. Save looks at IsNew to choose between insert and update, so without this
        ' line the record would be saved as a new one.
        item.IsNew = False

        ' Same user resolution as Insert: request user first, thread principal otherwise.
        If HttpContext.Current IsNot Nothing Then
            ' Save receives the request user's name, as in Insert.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a request, the thread principal's name is passed to Save instead.
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Columns "

    ''' <summary>
    ''' Each accessor returns a column by position, not by name, so it is right only while the
    ''' Columns.Add order in GetTableSchema stays the same. Index 0 is PK_Matricula, the first
    ''' column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MatriculaColumn() As TableSchema.TableColumn
        Get
            ' Reading Schema builds the table description first if needed.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_Aluno. If a column were inserted ahead of it in GetTableSchema, this accessor
    ''' would return that new column with no compile error.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2 is FK_Turma, the third Columns.Add call.
    ''' </summary>
    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3 is NumeroOrdemTurma.
    ''' </summary>
    Public Shared ReadOnly Property NumeroOrdemTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is FK_EncarregadoEducacao.
    ''' </summary>
    Public Shared ReadOnly Property Fk_EncarregadoEducacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 is Observacoes, the unbounded text column.
    ''' </summary>
    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Index 6 is AutorizaSairLivre, the first of the AutorizaSair columns.
    ''' </summary>
    Public Shared ReadOnly Property AutorizaSairLivreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property AutorizaSairAlmocoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property AutorizaSairTempoColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is AutorizaSairTempo, the end of the first AutorizaSair run.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property TrabalhadorEstudanteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Index 10 is EscalaoAse, the eleventh column added.
    ''' </summary>
    Public Shared ReadOnly Property EscalaoAseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property UsaTransporteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ZonaColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is Zona.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property TemComputadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property TemInternetColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property HorasApoioColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is HorasApoio, the first Double column.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property AbandonouApoioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ActividadeOrientacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property HorasActividadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    ''' <summary>
    ''' Index 19 is CreatedOn, the first of the four audit columns at indexes 19 to 22.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            ' Index 20 is CreatedBy.
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 22 is ModifiedBy, the last of the audit columns.
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property AlunoComNEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoNaTurmaColumn() As TableSchema.TableColumn
        Get
            ' Index 25 is FK_AnoNaTurma.
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSPOColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property NaoSujeitoAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MotivoNaoSujeitoAvaliacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 28 is FK_MotivoNaoSujeitoAvaliacao.
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property Despacho50_2005Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoAbonoFamiliaColumn() As TableSchema.TableColumn
        Get
            ' Index 30 is EscalaoAbonoFamilia, one of the two columns with a DefaultSetting.
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoEIniciativasColumn() As TableSchema.TableColumn
        Get
            ' Index 31 is EscalaoEIniciativas, the other column with a DefaultSetting.
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property RepresentanteDosPaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_SituacaoDaMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property DataSituacaoDaMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property CurriculoAlternativoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property DataMatriculaColumn() As TableSchema.TableColumn
        Get
            ' Index 36 is DataMatricula.
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property AlunoPIEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property TransitaExtensoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property IDMatriculaMISIColumn() As TableSchema.TableColumn
        Get
            ' Index 39 is IDMatriculaMISI.
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoContratoMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property EncaminhadoOrganismoEstatalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property EncaminhadoEncEdcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property EncaminhadoInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property EncaminhadoValidadeColumn() As TableSchema.TableColumn
        Get
            ' Index 44 is EncaminhadoValidade.
            Return Schema.Columns(44)
        End Get
    End Property

    Public Shared ReadOnly Property CapitacaoAgregadoFamiliarColumn() As TableSchema.TableColumn
        Get
            ' Index 45 is CapitacaoAgregadoFamiliar, the last Double column.
            Return Schema.Columns(45)
        End Get
    End Property

    Public Shared ReadOnly Property DataInicioContratoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property

    Public Shared ReadOnly Property DelegadoTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property

    Public Shared ReadOnly Property SubdelegadoTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property

    Public Shared ReadOnly Property AdmitidoExameCasosEspeciaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlineaAverbamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property

    Public Shared ReadOnly Property CeiColumn() As TableSchema.TableColumn
        Get
            ' Index 51 is the CEI column, exposed as Cei.
            Return Schema.Columns(51)
        End Get
    End Property

    Public Shared ReadOnly Property DataConclusaoPIEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get
    End Property

    Public Shared ReadOnly Property ExportaAlunoMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get
    End Property

    ''' <summary>
    ''' Index 54 is Extra.
    ''' </summary>
    Public Shared ReadOnly Property ExtraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get
    End Property

    Public Shared ReadOnly Property EnsinoArtisticoIntegradoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get
    End Property

    Public Shared ReadOnly Property AlunoComEnsinoArticuladoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(56)
        End Get
    End Property

    Public Shared ReadOnly Property ReduzTurmaColumn() As TableSchema.TableColumn
        Get
            ' Index 57 is ReduzTurma.
            Return Schema.Columns(57)
        End Get
    End Property

    Public Shared ReadOnly Property AecColumn() As TableSchema.TableColumn
        Get
            ' Index 58 is the AEC column.
            Return Schema.Columns(58)
        End Get
    End Property

    Public Shared ReadOnly Property NivelPIEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(59)
        End Get
    End Property

    Public Shared ReadOnly Property AutorizaSairAcompanhadoColumn() As TableSchema.TableColumn
        Get
            ' Index 60 is AutorizaSairAcompanhado, the start of the second AutorizaSair run.
            Return Schema.Columns(60)
        End Get
    End Property

    Public Shared ReadOnly Property AutorizaSairFurosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(61)
        End Get
    End Property

    Public Shared ReadOnly Property AutorizaSairIntervalosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(62)
        End Get
    End Property

    Public Shared ReadOnly Property DataAlteracaoEscalaoColumn() As TableSchema.TableColumn
        Get
            ' Index 63 is DataAlteracaoEscalao.
            Return Schema.Columns(63)
        End Get
    End Property

    Public Shared ReadOnly Property EnsinoArtisticoSupletivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(64)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_InstrumentoColumn() As TableSchema.TableColumn
        Get
            ' Index 65 is FK_Instrumento, the first of the four Int32 columns at 65 to 68.
            Return Schema.Columns(65)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaRegularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(66)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(67)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoRegularColumn() As TableSchema.TableColumn
        Get
            ' Index 68 is FK_AnoRegular, the last of that Int32 run.
            Return Schema.Columns(68)
        End Get
    End Property

    Public Shared ReadOnly Property TurmaRegularColumn() As TableSchema.TableColumn
        Get
            ' Index 69 is TurmaRegular.
            Return Schema.Columns(69)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoAlternativo1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(70)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoAlternativo2Column() As TableSchema.TableColumn
        Get
            ' Index 71 is EscalaoAlternativo2.
            Return Schema.Columns(71)
        End Get
    End Property

    Public Shared ReadOnly Property CafColumn() As TableSchema.TableColumn
        Get
            ' Index 72 is the CAF column, the last one before AAAF.
            Return Schema.Columns(72)
        End Get
    End Property

    ''' <summary>
    ''' Index 73 is the last of the 74 columns. Adding a column after AAAF needs a new index 74, not
    ''' a change here.
    ''' </summary>
    Public Shared ReadOnly Property AaafColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(73)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Database column names for GetColumnValue, SetColumnValue, LoadByParam and queries. Member
    ''' names follow the property spelling, while the strings keep the database spelling: Fk_Aluno
    ''' holds "FK_Aluno" and Cei holds "CEI". Each string must match a ColumnName set in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member; this field exists
        ''' only for that.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are shared fields, not constants. They are initialised once, the first time the
        ''' structure is used.
        ''' </summary>
        Public Shared Pk_Matricula As String = "PK_Matricula"
        ''' <summary>
        ''' These are writable shared fields. Assigning a new string to one would change the column
        ''' that every Fk_Aluno read and write uses, on every instance.
        ''' </summary>
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared NumeroOrdemTurma As String = "NumeroOrdemTurma"
        ''' <summary>
        ''' The value keeps the schema's upper-case FK_ prefix, while the member name uses Fk_.
        ''' </summary>
        Public Shared Fk_EncarregadoEducacao As String = "FK_EncarregadoEducacao"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared AutorizaSairLivre As String = "AutorizaSairLivre"
        Public Shared AutorizaSairAlmoco As String = "AutorizaSairAlmoco"
        Public Shared AutorizaSairTempo As String = "AutorizaSairTempo"
        Public Shared TrabalhadorEstudante As String = "TrabalhadorEstudante"
        Public Shared EscalaoAse As String = "EscalaoAse"
        Public Shared UsaTransporte As String = "UsaTransporte"
        Public Shared Zona As String = "Zona"
        Public Shared TemComputador As String = "TemComputador"
        Public Shared TemInternet As String = "TemInternet"
        Public Shared HorasApoio As String = "HorasApoio"
        Public Shared AbandonouApoio As String = "AbandonouApoio"
        Public Shared ActividadeOrientacao As String = "ActividadeOrientacao"
        Public Shared HorasActividade As String = "HorasActividade"
        ''' <summary>
        ''' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy have member names identical to their
        ''' column names.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' "FK_Nivel": once again the FK_ spelling of the column differs from the member name
        ''' Fk_Nivel.
        ''' </summary>
        Public Shared Fk_Nivel As String = "FK_Nivel"
        Public Shared AlunoComNEE As String = "AlunoComNEE"
        Public Shared Fk_AnoNaTurma As String = "FK_AnoNaTurma"
        Public Shared HorasSPO As String = "HorasSPO"
        Public Shared NaoSujeitoAvaliacao As String = "NaoSujeitoAvaliacao"
        ''' <summary>
        ''' The longest FK_ name. The member drops to Fk_ while the string keeps
        ''' FK_MotivoNaoSujeitoAvaliacao.
        ''' </summary>
        Public Shared Fk_MotivoNaoSujeitoAvaliacao As String = "FK_MotivoNaoSujeitoAvaliacao"
        ''' <summary>
        ''' The underscore in Despacho50_2005 is part of the real column name, not a separator added
        ''' here.
        ''' </summary>
        Public Shared Despacho50_2005 As String = "Despacho50_2005"
        Public Shared EscalaoAbonoFamilia As String = "EscalaoAbonoFamilia"
        Public Shared EscalaoEIniciativas As String = "EscalaoEIniciativas"
        Public Shared RepresentanteDosPais As String = "RepresentanteDosPais"
        Public Shared Fk_SituacaoDaMatricula As String = "FK_SituacaoDaMatricula"
        Public Shared DataSituacaoDaMatricula As String = "DataSituacaoDaMatricula"
        Public Shared CurriculoAlternativo As String = "CurriculoAlternativo"
        Public Shared DataMatricula As String = "DataMatricula"
        Public Shared AlunoPIEF As String = "AlunoPIEF"
        Public Shared TransitaExtenso As String = "TransitaExtenso"
        Public Shared IDMatriculaMISI As String = "IDMatriculaMISI"
        ''' <summary>
        ''' The ME suffix stays upper case in both the member and the string; only the prefix
        ''' differs.
        ''' </summary>
        Public Shared Fk_TipoContratoME As String = "FK_TipoContratoME"
        Public Shared EncaminhadoOrganismoEstatal As String = "EncaminhadoOrganismoEstatal"
        Public Shared EncaminhadoEncEdc As String = "EncaminhadoEncEdc"
        Public Shared EncaminhadoInicio As String = "EncaminhadoInicio"
        Public Shared EncaminhadoValidade As String = "EncaminhadoValidade"
        Public Shared CapitacaoAgregadoFamiliar As String = "CapitacaoAgregadoFamiliar"
        Public Shared DataInicioContrato As String = "DataInicioContrato"
        Public Shared DelegadoTurma As String = "DelegadoTurma"
        Public Shared SubdelegadoTurma As String = "SubdelegadoTurma"
        Public Shared AdmitidoExameCasosEspeciais As String = "AdmitidoExameCasosEspeciais"
        ''' <summary>
        ''' FK_AlineaAverbamento follows the same FK_ to Fk_ rule as the other link columns.
        ''' </summary>
        Public Shared Fk_AlineaAverbamento As String = "FK_AlineaAverbamento"
        ''' <summary>
        ''' The member spelling differs from the stored name "CEI".
        ''' </summary>
        Public Shared Cei As String = "CEI"
        Public Shared DataConclusaoPIEF As String = "DataConclusaoPIEF"
        Public Shared ExportaAlunoMISI As String = "ExportaAlunoMISI"
        Public Shared Extra As String = "Extra"
        Public Shared EnsinoArtisticoIntegrado As String = "EnsinoArtisticoIntegrado"
        Public Shared AlunoComEnsinoArticulado As String = "AlunoComEnsinoArticulado"
        Public Shared ReduzTurma As String = "ReduzTurma"
        ''' <summary>
        ''' The member spelling differs from the stored name "AEC".
        ''' </summary>
        Public Shared Aec As String = "AEC"
        Public Shared NivelPIEF As String = "NivelPIEF"
        Public Shared AutorizaSairAcompanhado As String = "AutorizaSairAcompanhado"
        Public Shared AutorizaSairFuros As String = "AutorizaSairFuros"
        Public Shared AutorizaSairIntervalos As String = "AutorizaSairIntervalos"
        Public Shared DataAlteracaoEscalao As String = "DataAlteracaoEscalao"
        Public Shared EnsinoArtisticoSupletivo As String = "EnsinoArtisticoSupletivo"
        ''' <summary>
        ''' FK_Instrumento starts the last group of FK_ names, which run to FK_AnoRegular.
        ''' </summary>
        Public Shared Fk_Instrumento As String = "FK_Instrumento"
        Public Shared Fk_EscolaRegular As String = "FK_EscolaRegular"
        Public Shared Fk_TipoEnsino As String = "FK_TipoEnsino"
        ''' <summary>
        ''' FK_AnoRegular is the last FK_ column in the table.
        ''' </summary>
        Public Shared Fk_AnoRegular As String = "FK_AnoRegular"
        Public Shared TurmaRegular As String = "TurmaRegular"
        Public Shared EscalaoAlternativo1 As String = "EscalaoAlternativo1"
        Public Shared EscalaoAlternativo2 As String = "EscalaoAlternativo2"
        ''' <summary>
        ''' CAF and AAAF keep upper-case database names under the member spellings Caf and Aaaf.
        ''' </summary>
        Public Shared Caf As String = "CAF"
        ''' <summary>
        ''' AAAF is the last name, matching the last column added in GetTableSchema and index 73 in
        ''' AaafColumn.
        ''' </summary>
        Public Shared Aaaf As String = "AAAF"
    End Structure

#End Region

End Class
End Namespace
