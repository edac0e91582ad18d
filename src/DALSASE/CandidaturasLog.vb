Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Active-record row of table dbo.S_CandidaturasLog, reached through the provider named
    ''' "SubSonicProviderGallerex". Each row holds an _Inicial and an _Atual copy of the same
    ''' application fields, plus created, modified and deleted audit columns. Nullable number, flag
    ''' and date columns appear as non-nullable properties that return a fallback on null. Each has
    ''' a companion ...HasValue property that tells null apart from a stored value. String columns
    ''' pass null through unchanged.
    ''' </summary>
    <Serializable()> _
    Public Class CandidaturasLog
        Inherits ActiveRecord(Of CandidaturasLog)
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Every constructor builds the schema first, because SetDefaults, ForceDefaults, LoadByKey
        ''' and LoadByParam all work from it. MarkNew makes the first Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            ' Runs through InitSetDefaults rather than calling SetDefaults directly, so this
            ' constructor and the key and column constructors share one default step.
            InitSetDefaults()
            ' With IsNew set, a later Save inserts. Update reuses this constructor and then turns
            ' the flag off again to overwrite an existing row instead.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Database defaults are applied only when useDatabaseDefaults is True. SetDefaults is
        ''' never called on this path, so with False the columns start with no values at all. The
        ''' object is still marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' Both branches end here, so a Save after either choice of useDatabaseDefaults inserts
            ' a new row rather than updating one.
            MarkNew()
        End Sub

        ''' <summary>
        ''' The one place where the constructors apply column defaults. The Boolean constructor
        ''' skips it.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' Called only from the parameterless, key and column constructors, each time right
            ' after SetSQLProps has made the column list available.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' keyID is matched against PK_CandidaturasLog. Defaults are set first, and LoadByKey then
        ''' replaces them with the stored values. MarkNew is not called here.
        ''' </summary>
        Public Sub New(keyID As Object)
            ' Must come before LoadByKey, which finds the key column through the IsPrimaryKey flag
            ' that GetTableSchema sets on PK_CandidaturasLog.
            SetSQLProps()
            InitSetDefaults()
            ' The parameter is Object, so any value reaches LoadByKey unchanged. The key column is
            ' Int32, so callers normally pass an Integer such as 12.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a database column name such as Columns.Fk_Aluno ("FK_Aluno"), not a
        ''' property name. Defaults are applied before the load, as in the key constructor.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Passing a Columns field rather than a typed literal keeps the spelling in step with
            ' GetTableSchema. For example, Columns.Fk_Candidatura gives "FK_Candidatura" with a
            ' value such as 7.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called at the start of every constructor and by Schema. GetTableSchema returns at once
        ''' after the first successful build, so repeated calls are cheap.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' Only this wrapper is Protected while GetTableSchema stays Private, so code outside
            ' the class reaches the build through the constructors, Schema or CreateQuery.
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Returns a TableSchema.Table object based on this class
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Lazy build. The static ...Column accessors and CreateQuery can read Schema
                ' before any instance exists.
                If BaseSchema Is Nothing Then
                    ' Calls the same guarded build that the constructors use, so reading Schema
                    ' first and constructing an object later never builds the table twice.
                    SetSQLProps()
                End If
                ' Every caller gets the same shared table object, so a TableColumn returned by one
                ' ...Column accessor is the same object the other accessors and queries see.
                Return BaseSchema
            End Get
        End Property
        ''' <summary>
        ''' Builds the 59-column description of S_CandidaturasLog once and registers it with the
        ''' provider. The order of the Columns.Add calls below is a contract: the ...Column
        ''' accessors index Schema.Columns by that order. The _Inicial block (slots 5 to 28) and the
        ''' _Atual block (slots 29 to 52) must keep the same internal order, because each _Atual
        ''' slot is its _Inicial slot plus 24.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Skips the whole build once the schema is initialized. Without this check, each
            ' construction would add 59 more columns and register the table again.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("S_CandidaturasLog", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Assigned before any Add, so every column below lands in this collection in call
                ' order, and that order fixes the accessor indexes.
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                ' Qualifies the table name given to the Table constructor, so the table is
                ' described as dbo.S_CandidaturasLog.
                tblSchema.SchemaName = "dbo"
                ' Slot 0. AutoIncrement plus IsPrimaryKey: the database assigns this value on
                ' insert, so Insert leaves it unset. Update depends on it to find the row.
                Dim colvarPkCandidaturasLog As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Must equal Columns.Pk_CandidaturasLog character for character. The
                ' Pk_CandidaturasLog property reads and writes the value under that string.
                colvarPkCandidaturasLog.ColumnName = "PK_CandidaturasLog"
                ' Int32 matches GetColumnValue(Of Integer) in the Pk_CandidaturasLog getter, the
                ' one property here that is read without a nullable type.
                colvarPkCandidaturasLog.DataType = DbType.Int32
                colvarPkCandidaturasLog.MaxLength = 0
                ' Insert never assigns Pk_CandidaturasLog, which is consistent with this flag.
                colvarPkCandidaturasLog.AutoIncrement = True
                ' The only non-nullable column in the table. Every later column sets IsNullable
                ' True, which is why only the key property has no ...HasValue companion.
                colvarPkCandidaturasLog.IsNullable = False
                ' LoadByKey in the New(keyID) constructor matches keyID against the column that
                ' carries this flag.
                colvarPkCandidaturasLog.IsPrimaryKey = True
                colvarPkCandidaturasLog.IsForeignKey = False
                ' Left writable so that Update can assign the key through the Pk_CandidaturasLog
                ' setter before it saves.
                colvarPkCandidaturasLog.IsReadOnly = False
                ' Pk_CandidaturasLogColumn returns this same object from the collection.
                tblSchema.Columns.Add(colvarPkCandidaturasLog)

                ' Slot 1. Declared with IsForeignKey False despite the FK_ name, so the schema
                ' records no link to another table. The same holds for every FK_ column below.
                Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Upper-case FK_. Columns.Fk_Aluno holds this spelling, while the property is
                ' named Fk_Aluno.
                colvarFkAluno.ColumnName = "FK_Aluno"
                ' Int32, read back as Integer? by both Fk_Aluno and Fk_AlunoHasValue.
                colvarFkAluno.DataType = DbType.Int32
                colvarFkAluno.MaxLength = 0
                colvarFkAluno.AutoIncrement = False
                ' Nullable in the schema. The Integer? reads and the Fk_AlunoHasValue companion
                ' exist to handle that null.
                colvarFkAluno.IsNullable = True
                colvarFkAluno.IsPrimaryKey = False
                colvarFkAluno.IsForeignKey = False
                colvarFkAluno.IsReadOnly = False
                ' Fk_AlunoColumn returns this object.
                tblSchema.Columns.Add(colvarFkAluno)

                ' Slot 2. Nullable Int32; the AnoLectivo property returns 0 when it is null.
                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' The database name and the property name are spelled the same here, so
                ' Columns.AnoLectivo and the property agree exactly.
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                ' Int32, so the value is a whole number. AnoLectivo returns it as Integer.
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                ' A row can lack this value. AnoLectivoHasValue is how callers see that, because
                ' AnoLectivo itself shows 0.
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                ' AnoLectivoColumn returns this object.
                tblSchema.Columns.Add(colvarAnoLectivo)

                ' Slot 3. AnsiString capped at 255 characters; the schema allows null.
                Dim colvarTipoLOG As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' The mixed-case "TipoLOG" is used unchanged as the property name and in
                ' Columns.TipoLOG.
                colvarTipoLOG.ColumnName = "TipoLOG"
                ' AnsiString is non-Unicode text. TipoLOG exposes it as a plain String and passes
                ' null through rather than replacing it.
                colvarTipoLOG.DataType = DbType.AnsiString
                ' The TipoLOG setter does not check this 255 limit itself; it stores whatever
                ' string it is given.
                colvarTipoLOG.MaxLength = 255
                colvarTipoLOG.AutoIncrement = False
                colvarTipoLOG.IsNullable = True
                colvarTipoLOG.IsPrimaryKey = False
                colvarTipoLOG.IsForeignKey = False
                colvarTipoLOG.IsReadOnly = False
                ' TipoLOGColumn returns this object.
                tblSchema.Columns.Add(colvarTipoLOG)

                ' Slot 4. Nullable Int32, not declared as a foreign key.
                Dim colvarFkCandidatura As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Columns.Fk_Candidatura holds this upper-case FK_ spelling.
                colvarFkCandidatura.ColumnName = "FK_Candidatura"
                ' Int32, read as Integer? so that Fk_CandidaturaHasValue can tell a null from 0.
                colvarFkCandidatura.DataType = DbType.Int32
                colvarFkCandidatura.MaxLength = 0
                colvarFkCandidatura.AutoIncrement = False
                colvarFkCandidatura.IsNullable = True
                colvarFkCandidatura.IsPrimaryKey = False
                colvarFkCandidatura.IsForeignKey = False
                colvarFkCandidatura.IsReadOnly = False
                ' The last column before the _Inicial block. Fk_CandidaturaColumn returns it.
                tblSchema.Columns.Add(colvarFkCandidatura)

                ' Slot 5, the first column of the _Inicial block. FK_Matricula_Atual sits at slot
                ' 29, 24 places later.
                Dim colvarFkMatriculaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Every _Inicial name ends in "_Inicial" and its partner ends in "_Atual", with
                ' the rest of the name identical, as here with FK_Matricula_Atual.
                colvarFkMatriculaInicial.ColumnName = "FK_Matricula_Inicial"
                ' Int32 in both copies, so Fk_Matricula_Inicial and Fk_Matricula_Atual compare as
                ' plain Integers, with null showing as 0 on either side.
                colvarFkMatriculaInicial.DataType = DbType.Int32
                colvarFkMatriculaInicial.MaxLength = 0
                colvarFkMatriculaInicial.AutoIncrement = False
                colvarFkMatriculaInicial.IsNullable = True
                colvarFkMatriculaInicial.IsPrimaryKey = False
                colvarFkMatriculaInicial.IsForeignKey = False
                colvarFkMatriculaInicial.IsReadOnly = False
                ' Fk_Matricula_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarFkMatriculaInicial)

                ' Slot 6. Its _Atual partner is slot 30.
                Dim colvarFkAnoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Upper-case FK_, as held by Columns.Fk_Ano_Inicial.
                colvarFkAnoInicial.ColumnName = "FK_Ano_Inicial"
                ' Int32 read as Integer?. Fk_Ano_Inicial returns 0 when this is null.
                colvarFkAnoInicial.DataType = DbType.Int32
                colvarFkAnoInicial.MaxLength = 0
                colvarFkAnoInicial.AutoIncrement = False
                colvarFkAnoInicial.IsNullable = True
                colvarFkAnoInicial.IsPrimaryKey = False
                colvarFkAnoInicial.IsForeignKey = False
                colvarFkAnoInicial.IsReadOnly = False
                ' Fk_Ano_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarFkAnoInicial)

                ' Slot 7. Its _Atual partner is slot 31.
                Dim colvarFkTurmaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Columns.Fk_Turma_Inicial carries this FK_ spelling for the property's reads and
                ' writes.
                colvarFkTurmaInicial.ColumnName = "FK_Turma_Inicial"
                ' Int32, read as Integer? by Fk_Turma_Inicial and Fk_Turma_InicialHasValue.
                colvarFkTurmaInicial.DataType = DbType.Int32
                colvarFkTurmaInicial.MaxLength = 0
                colvarFkTurmaInicial.AutoIncrement = False
                colvarFkTurmaInicial.IsNullable = True
                colvarFkTurmaInicial.IsPrimaryKey = False
                colvarFkTurmaInicial.IsForeignKey = False
                colvarFkTurmaInicial.IsReadOnly = False
                ' Fk_Turma_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarFkTurmaInicial)

                ' Slot 8. AnsiString capped at 200 characters; the _Atual copy has the same cap.
                Dim colvarNomeTurmaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNomeTurmaInicial.ColumnName = "NomeTurma_Inicial"
                ' AnsiString text column. NomeTurma_Inicial is a String property with no fallback,
                ' so a null column reads back as Nothing.
                colvarNomeTurmaInicial.DataType = DbType.AnsiString
                ' The NomeTurma_Inicial setter itself does no length check against this 200.
                colvarNomeTurmaInicial.MaxLength = 200
                colvarNomeTurmaInicial.AutoIncrement = False
                colvarNomeTurmaInicial.IsNullable = True
                colvarNomeTurmaInicial.IsPrimaryKey = False
                colvarNomeTurmaInicial.IsForeignKey = False
                colvarNomeTurmaInicial.IsReadOnly = False
                ' NomeTurma_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarNomeTurmaInicial)

                ' Slot 9. Nullable Boolean; the property returns False when it is null.
                Dim colvarRepetenteInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarRepetenteInicial.ColumnName = "Repetente_Inicial"
                ' Boolean, read as Boolean? so that Repetente_InicialHasValue can tell null apart
                ' from False.
                colvarRepetenteInicial.DataType = DbType.Boolean
                colvarRepetenteInicial.MaxLength = 0
                colvarRepetenteInicial.AutoIncrement = False
                ' The database allows three states here: null, False and True. The
                ' Repetente_Inicial property shows only two of them.
                colvarRepetenteInicial.IsNullable = True
                colvarRepetenteInicial.IsPrimaryKey = False
                colvarRepetenteInicial.IsForeignKey = False
                colvarRepetenteInicial.IsReadOnly = False
                ' Repetente_InicialColumn returns this object. Adding 24 to this slot gives the
                ' slot of Repetente_Atual.
                tblSchema.Columns.Add(colvarRepetenteInicial)

                ' Slot 10. Its _Atual partner is slot 34.
                Dim colvarFkEscalaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Columns.Fk_Escalao_Inicial carries this upper-case FK_ form.
                colvarFkEscalaoInicial.ColumnName = "FK_Escalao_Inicial"
                ' Int32, read as Integer?, with 0 as the property's fallback for null.
                colvarFkEscalaoInicial.DataType = DbType.Int32
                colvarFkEscalaoInicial.MaxLength = 0
                colvarFkEscalaoInicial.AutoIncrement = False
                colvarFkEscalaoInicial.IsNullable = True
                colvarFkEscalaoInicial.IsPrimaryKey = False
                colvarFkEscalaoInicial.IsForeignKey = False
                colvarFkEscalaoInicial.IsReadOnly = False
                ' Fk_Escalao_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarFkEscalaoInicial)

                ' Slot 11. Double, so the value is stored as a floating-point number. The _Atual
                ' copy at slot 35 uses the same type.
                Dim colvarValorCapitacaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarValorCapitacaoInicial.ColumnName = "ValorCapitacao_Inicial"
                ' Double is binary floating point, so a decimal amount such as 0.1 is held as the
                ' nearest Double rather than exactly.
                colvarValorCapitacaoInicial.DataType = DbType.Double
                colvarValorCapitacaoInicial.MaxLength = 0
                colvarValorCapitacaoInicial.AutoIncrement = False
                ' Nullable, so ValorCapitacao_InicialHasValue is needed to tell a missing amount
                ' from 0.0.
                colvarValorCapitacaoInicial.IsNullable = True
                colvarValorCapitacaoInicial.IsPrimaryKey = False
                colvarValorCapitacaoInicial.IsForeignKey = False
                colvarValorCapitacaoInicial.IsReadOnly = False
                ' ValorCapitacao_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarValorCapitacaoInicial)

                ' Slot 12. Nullable Int32; the property returns 0 when it is null.
                Dim colvarNumeroElementosAgregadoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNumeroElementosAgregadoInicial.ColumnName = "NumeroElementosAgregado_Inicial"
                ' Int32, so a count such as 4 is stored exactly. The property returns it as
                ' Integer.
                colvarNumeroElementosAgregadoInicial.DataType = DbType.Int32
                colvarNumeroElementosAgregadoInicial.MaxLength = 0
                colvarNumeroElementosAgregadoInicial.AutoIncrement = False
                ' Nullable. NumeroElementosAgregado_InicialHasValue reports whether a count was
                ' stored at all.
                colvarNumeroElementosAgregadoInicial.IsNullable = True
                colvarNumeroElementosAgregadoInicial.IsPrimaryKey = False
                colvarNumeroElementosAgregadoInicial.IsForeignKey = False
                colvarNumeroElementosAgregadoInicial.IsReadOnly = False
                ' NumeroElementosAgregado_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarNumeroElementosAgregadoInicial)

                ' Slot 13. Nullable Boolean.
                Dim colvarMudouEscalaoManualInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMudouEscalaoManualInicial.ColumnName = "MudouEscalaoManual_Inicial"
                ' Boolean, read as Boolean? by MudouEscalaoManual_Inicial, which turns null into
                ' False.
                colvarMudouEscalaoManualInicial.DataType = DbType.Boolean
                colvarMudouEscalaoManualInicial.MaxLength = 0
                colvarMudouEscalaoManualInicial.AutoIncrement = False
                colvarMudouEscalaoManualInicial.IsNullable = True
                colvarMudouEscalaoManualInicial.IsPrimaryKey = False
                colvarMudouEscalaoManualInicial.IsForeignKey = False
                colvarMudouEscalaoManualInicial.IsReadOnly = False
                ' MudouEscalaoManual_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarMudouEscalaoManualInicial)

                ' Slot 14. Nullable Boolean.
                Dim colvarFichaIncompletaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFichaIncompletaInicial.ColumnName = "FichaIncompleta_Inicial"
                ' Boolean read as Boolean?. Through FichaIncompleta_Inicial, a null and a stored
                ' False both read False.
                colvarFichaIncompletaInicial.DataType = DbType.Boolean
                colvarFichaIncompletaInicial.MaxLength = 0
                colvarFichaIncompletaInicial.AutoIncrement = False
                colvarFichaIncompletaInicial.IsNullable = True
                colvarFichaIncompletaInicial.IsPrimaryKey = False
                colvarFichaIncompletaInicial.IsForeignKey = False
                colvarFichaIncompletaInicial.IsReadOnly = False
                ' FichaIncompleta_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarFichaIncompletaInicial)

                ' Slot 15. Nullable Boolean.
                Dim colvarAlunoNEEInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Mixed-case "AlunoNEE_Inicial" is used unchanged in Columns.AlunoNEE_Inicial and
                ' in the property name.
                colvarAlunoNEEInicial.ColumnName = "AlunoNEE_Inicial"
                ' Boolean read as Boolean?, with False as the property's fallback.
                colvarAlunoNEEInicial.DataType = DbType.Boolean
                colvarAlunoNEEInicial.MaxLength = 0
                colvarAlunoNEEInicial.AutoIncrement = False
                colvarAlunoNEEInicial.IsNullable = True
                colvarAlunoNEEInicial.IsPrimaryKey = False
                colvarAlunoNEEInicial.IsForeignKey = False
                colvarAlunoNEEInicial.IsReadOnly = False
                ' AlunoNEE_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarAlunoNEEInicial)

                ' Slot 16. Nullable Boolean.
                Dim colvarEmprestimoLivrosInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarEmprestimoLivrosInicial.ColumnName = "EmprestimoLivros_Inicial"
                ' Boolean. EmprestimoLivros_InicialHasValue is the only way to see whether this
                ' flag is null.
                colvarEmprestimoLivrosInicial.DataType = DbType.Boolean
                colvarEmprestimoLivrosInicial.MaxLength = 0
                colvarEmprestimoLivrosInicial.AutoIncrement = False
                colvarEmprestimoLivrosInicial.IsNullable = True
                colvarEmprestimoLivrosInicial.IsPrimaryKey = False
                colvarEmprestimoLivrosInicial.IsForeignKey = False
                colvarEmprestimoLivrosInicial.IsReadOnly = False
                ' EmprestimoLivros_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarEmprestimoLivrosInicial)

                ' Slot 17. Nullable Boolean.
                Dim colvarSemLivrosInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarSemLivrosInicial.ColumnName = "SemLivros_Inicial"
                ' Boolean read as Boolean?. SemLivros_Inicial returns False for null.
                colvarSemLivrosInicial.DataType = DbType.Boolean
                colvarSemLivrosInicial.MaxLength = 0
                colvarSemLivrosInicial.AutoIncrement = False
                colvarSemLivrosInicial.IsNullable = True
                colvarSemLivrosInicial.IsPrimaryKey = False
                colvarSemLivrosInicial.IsForeignKey = False
                colvarSemLivrosInicial.IsReadOnly = False
                ' SemLivros_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarSemLivrosInicial)

                ' Slot 18. Nullable Boolean.
                Dim colvarInstitucionalizadoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarInstitucionalizadoInicial.ColumnName = "Institucionalizado_Inicial"
                ' Boolean read as Boolean?. Institucionalizado_Inicial returns False for null.
                colvarInstitucionalizadoInicial.DataType = DbType.Boolean
                colvarInstitucionalizadoInicial.MaxLength = 0
                colvarInstitucionalizadoInicial.AutoIncrement = False
                colvarInstitucionalizadoInicial.IsNullable = True
                colvarInstitucionalizadoInicial.IsPrimaryKey = False
                colvarInstitucionalizadoInicial.IsForeignKey = False
                colvarInstitucionalizadoInicial.IsReadOnly = False
                ' Institucionalizado_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarInstitucionalizadoInicial)

                ' Slot 19. The database name is upper-case "RSI_Inicial", while the property is
                ' Rsi_Inicial. Columns.Rsi_Inicial carries the upper-case form.
                Dim colvarRSIInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarRSIInicial.ColumnName = "RSI_Inicial"
                ' Boolean, read as Boolean? through Columns.Rsi_Inicial, whose value is this
                ' upper-case name.
                colvarRSIInicial.DataType = DbType.Boolean
                colvarRSIInicial.MaxLength = 0
                colvarRSIInicial.AutoIncrement = False
                colvarRSIInicial.IsNullable = True
                colvarRSIInicial.IsPrimaryKey = False
                colvarRSIInicial.IsForeignKey = False
                colvarRSIInicial.IsReadOnly = False
                ' Rsi_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarRSIInicial)

                ' Slot 20. Nullable Boolean.
                Dim colvarTemIrmaosInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTemIrmaosInicial.ColumnName = "TemIrmaos_Inicial"
                ' Boolean read as Boolean?. TemIrmaos_Inicial returns False for null.
                colvarTemIrmaosInicial.DataType = DbType.Boolean
                colvarTemIrmaosInicial.MaxLength = 0
                colvarTemIrmaosInicial.AutoIncrement = False
                colvarTemIrmaosInicial.IsNullable = True
                colvarTemIrmaosInicial.IsPrimaryKey = False
                colvarTemIrmaosInicial.IsForeignKey = False
                colvarTemIrmaosInicial.IsReadOnly = False
                ' TemIrmaos_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarTemIrmaosInicial)

                ' Slot 21. MaxLength Integer.MaxValue declares this text column as unbounded,
                ' unlike the 200 and 500 caps elsewhere.
                Dim colvarObservacoesInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarObservacoesInicial.ColumnName = "Observacoes_Inicial"
                ' AnsiString read as String by Observacoes_Inicial, with Nothing for null.
                colvarObservacoesInicial.DataType = DbType.AnsiString
                colvarObservacoesInicial.MaxLength = Integer.MaxValue
                colvarObservacoesInicial.AutoIncrement = False
                colvarObservacoesInicial.IsNullable = True
                colvarObservacoesInicial.IsPrimaryKey = False
                colvarObservacoesInicial.IsForeignKey = False
                colvarObservacoesInicial.IsReadOnly = False
                ' Observacoes_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarObservacoesInicial)

                ' Slot 22. Nullable Boolean.
                Dim colvarNaoAtribuirAseInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Mixed-case "NaoAtribuirAse_Inicial" is used unchanged in Columns and in the
                ' property name.
                colvarNaoAtribuirAseInicial.ColumnName = "NaoAtribuirAse_Inicial"
                ' Boolean read as Boolean?. The property returns False for null.
                colvarNaoAtribuirAseInicial.DataType = DbType.Boolean
                colvarNaoAtribuirAseInicial.MaxLength = 0
                colvarNaoAtribuirAseInicial.AutoIncrement = False
                colvarNaoAtribuirAseInicial.IsNullable = True
                colvarNaoAtribuirAseInicial.IsPrimaryKey = False
                colvarNaoAtribuirAseInicial.IsForeignKey = False
                colvarNaoAtribuirAseInicial.IsReadOnly = False
                ' NaoAtribuirAse_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarNaoAtribuirAseInicial)

                ' Slot 23. Int32, not Boolean, unlike the flags around it.
                Dim colvarEscAbonoFamiliaInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarEscAbonoFamiliaInicial.ColumnName = "EscAbonoFamilia_Inicial"
                ' Int32, so the property and its HasValue companion read it as Integer? and fall
                ' back to 0, not False.
                colvarEscAbonoFamiliaInicial.DataType = DbType.Int32
                colvarEscAbonoFamiliaInicial.MaxLength = 0
                colvarEscAbonoFamiliaInicial.AutoIncrement = False
                colvarEscAbonoFamiliaInicial.IsNullable = True
                colvarEscAbonoFamiliaInicial.IsPrimaryKey = False
                colvarEscAbonoFamiliaInicial.IsForeignKey = False
                colvarEscAbonoFamiliaInicial.IsReadOnly = False
                ' EscAbonoFamilia_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarEscAbonoFamiliaInicial)

                ' Slot 24. Nullable Boolean.
                Dim colvarMatriculaGalmelioAlunosInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMatriculaGalmelioAlunosInicial.ColumnName = "MatriculaGalmelioAlunos_Inicial"
                ' Boolean read as Boolean?. MatriculaGalmelioAlunos_Inicial returns False for
                ' null.
                colvarMatriculaGalmelioAlunosInicial.DataType = DbType.Boolean
                colvarMatriculaGalmelioAlunosInicial.MaxLength = 0
                colvarMatriculaGalmelioAlunosInicial.AutoIncrement = False
                colvarMatriculaGalmelioAlunosInicial.IsNullable = True
                colvarMatriculaGalmelioAlunosInicial.IsPrimaryKey = False
                colvarMatriculaGalmelioAlunosInicial.IsForeignKey = False
                colvarMatriculaGalmelioAlunosInicial.IsReadOnly = False
                ' MatriculaGalmelioAlunos_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarMatriculaGalmelioAlunosInicial)

                ' Slot 25. Nullable Boolean.
                Dim colvarMatriculaGalmelioProfissionalInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMatriculaGalmelioProfissionalInicial.ColumnName = "MatriculaGalmelioProfissional_Inicial"
                ' Boolean read as Boolean?, and False when null.
                colvarMatriculaGalmelioProfissionalInicial.DataType = DbType.Boolean
                colvarMatriculaGalmelioProfissionalInicial.MaxLength = 0
                colvarMatriculaGalmelioProfissionalInicial.AutoIncrement = False
                colvarMatriculaGalmelioProfissionalInicial.IsNullable = True
                colvarMatriculaGalmelioProfissionalInicial.IsPrimaryKey = False
                colvarMatriculaGalmelioProfissionalInicial.IsForeignKey = False
                colvarMatriculaGalmelioProfissionalInicial.IsReadOnly = False
                ' MatriculaGalmelioProfissional_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarMatriculaGalmelioProfissionalInicial)

                ' Slot 26. Nullable Boolean.
                Dim colvarMatriculaGalmelioEFAInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMatriculaGalmelioEFAInicial.ColumnName = "MatriculaGalmelioEFA_Inicial"
                ' Boolean read as Boolean?, and False when null.
                colvarMatriculaGalmelioEFAInicial.DataType = DbType.Boolean
                colvarMatriculaGalmelioEFAInicial.MaxLength = 0
                colvarMatriculaGalmelioEFAInicial.AutoIncrement = False
                colvarMatriculaGalmelioEFAInicial.IsNullable = True
                colvarMatriculaGalmelioEFAInicial.IsPrimaryKey = False
                colvarMatriculaGalmelioEFAInicial.IsForeignKey = False
                colvarMatriculaGalmelioEFAInicial.IsReadOnly = False
                ' MatriculaGalmelioEFA_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarMatriculaGalmelioEFAInicial)

                ' Slot 27. Nullable DateTime; the property returns 1 January 1900 when it is null.
                Dim colvarDataUltimaAlteracaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDataUltimaAlteracaoInicial.ColumnName = "DataUltimaAlteracao_Inicial"
                ' DateTime, read as Date? by DataUltimaAlteracao_Inicial and by its HasValue
                ' companion.
                colvarDataUltimaAlteracaoInicial.DataType = DbType.DateTime
                colvarDataUltimaAlteracaoInicial.MaxLength = 0
                colvarDataUltimaAlteracaoInicial.AutoIncrement = False
                ' Nullable. Through the property, a stored 1 January 1900 and a null both read as
                ' that date, but only the stored one gives HasValue True.
                colvarDataUltimaAlteracaoInicial.IsNullable = True
                colvarDataUltimaAlteracaoInicial.IsPrimaryKey = False
                colvarDataUltimaAlteracaoInicial.IsForeignKey = False
                colvarDataUltimaAlteracaoInicial.IsReadOnly = False
                ' DataUltimaAlteracao_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarDataUltimaAlteracaoInicial)

                ' Slot 28, the last column of the _Inicial block. AnsiString capped at 500
                ' characters.
                Dim colvarObservacoesAlteracaoInicial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarObservacoesAlteracaoInicial.ColumnName = "ObservacoesAlteracao_Inicial"
                ' Text read as String by ObservacoesAlteracao_Inicial, with a null kept as
                ' Nothing.
                colvarObservacoesAlteracaoInicial.DataType = DbType.AnsiString
                ' The property setter itself does not enforce this 500 limit.
                colvarObservacoesAlteracaoInicial.MaxLength = 500
                colvarObservacoesAlteracaoInicial.AutoIncrement = False
                colvarObservacoesAlteracaoInicial.IsNullable = True
                colvarObservacoesAlteracaoInicial.IsPrimaryKey = False
                colvarObservacoesAlteracaoInicial.IsForeignKey = False
                colvarObservacoesAlteracaoInicial.IsReadOnly = False
                ' ObservacoesAlteracao_InicialColumn returns this object.
                tblSchema.Columns.Add(colvarObservacoesAlteracaoInicial)

                ' Slot 29, the first column of the _Atual block. From here to slot 52 the columns
                ' mirror slots 5 to 28 in the same order.
                Dim colvarFkMatriculaAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Upper-case FK_, as held by Columns.Fk_Matricula_Atual.
                colvarFkMatriculaAtual.ColumnName = "FK_Matricula_Atual"
                ' Int32, the same type as FK_Matricula_Inicial, so the pair reads through matching
                ' Integer properties.
                colvarFkMatriculaAtual.DataType = DbType.Int32
                colvarFkMatriculaAtual.MaxLength = 0
                colvarFkMatriculaAtual.AutoIncrement = False
                colvarFkMatriculaAtual.IsNullable = True
                colvarFkMatriculaAtual.IsPrimaryKey = False
                colvarFkMatriculaAtual.IsForeignKey = False
                colvarFkMatriculaAtual.IsReadOnly = False
                ' Fk_Matricula_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarFkMatriculaAtual)

                ' Slot 30, the partner of slot 6.
                Dim colvarFkAnoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Same name as FK_Ano_Inicial apart from the _Atual suffix.
                colvarFkAnoAtual.ColumnName = "FK_Ano_Atual"
                colvarFkAnoAtual.DataType = DbType.Int32
                colvarFkAnoAtual.MaxLength = 0
                colvarFkAnoAtual.AutoIncrement = False
                colvarFkAnoAtual.IsNullable = True
                colvarFkAnoAtual.IsPrimaryKey = False
                colvarFkAnoAtual.IsForeignKey = False
                colvarFkAnoAtual.IsReadOnly = False
                ' Fk_Ano_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarFkAnoAtual)

                ' Slot 31, the partner of slot 7.
                Dim colvarFkTurmaAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkTurmaAtual.ColumnName = "FK_Turma_Atual"
                ' Int32 read as Integer?, and 0 when null, as for FK_Turma_Inicial.
                colvarFkTurmaAtual.DataType = DbType.Int32
                colvarFkTurmaAtual.MaxLength = 0
                colvarFkTurmaAtual.AutoIncrement = False
                colvarFkTurmaAtual.IsNullable = True
                colvarFkTurmaAtual.IsPrimaryKey = False
                colvarFkTurmaAtual.IsForeignKey = False
                colvarFkTurmaAtual.IsReadOnly = False
                ' Fk_Turma_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarFkTurmaAtual)

                ' Slot 32. AnsiString capped at 200 characters, as for the _Inicial copy.
                Dim colvarNomeTurmaAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNomeTurmaAtual.ColumnName = "NomeTurma_Atual"
                ' AnsiString read as String, with Nothing for null.
                colvarNomeTurmaAtual.DataType = DbType.AnsiString
                ' The NomeTurma_Atual setter does no length check against this 200.
                colvarNomeTurmaAtual.MaxLength = 200
                colvarNomeTurmaAtual.AutoIncrement = False
                colvarNomeTurmaAtual.IsNullable = True
                colvarNomeTurmaAtual.IsPrimaryKey = False
                colvarNomeTurmaAtual.IsForeignKey = False
                colvarNomeTurmaAtual.IsReadOnly = False
                ' NomeTurma_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarNomeTurmaAtual)

                ' Slot 33, the partner of slot 9.
                Dim colvarRepetenteAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarRepetenteAtual.ColumnName = "Repetente_Atual"
                ' Boolean read as Boolean?. Through Repetente_Atual, a null and a stored False
                ' both read False.
                colvarRepetenteAtual.DataType = DbType.Boolean
                colvarRepetenteAtual.MaxLength = 0
                colvarRepetenteAtual.AutoIncrement = False
                colvarRepetenteAtual.IsNullable = True
                colvarRepetenteAtual.IsPrimaryKey = False
                colvarRepetenteAtual.IsForeignKey = False
                colvarRepetenteAtual.IsReadOnly = False
                ' Repetente_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarRepetenteAtual)

                ' Slot 34, the partner of slot 10.
                Dim colvarFkEscalaoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkEscalaoAtual.ColumnName = "FK_Escalao_Atual"
                ' Int32 read as Integer?, and 0 when null.
                colvarFkEscalaoAtual.DataType = DbType.Int32
                colvarFkEscalaoAtual.MaxLength = 0
                colvarFkEscalaoAtual.AutoIncrement = False
                colvarFkEscalaoAtual.IsNullable = True
                colvarFkEscalaoAtual.IsPrimaryKey = False
                colvarFkEscalaoAtual.IsForeignKey = False
                colvarFkEscalaoAtual.IsReadOnly = False
                ' Fk_Escalao_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarFkEscalaoAtual)

                ' Slot 35. Double, as for the _Inicial copy.
                Dim colvarValorCapitacaoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarValorCapitacaoAtual.ColumnName = "ValorCapitacao_Atual"
                ' Double, read as Double?. As in the _Inicial copy, decimal fractions are held as
                ' the nearest binary value.
                colvarValorCapitacaoAtual.DataType = DbType.Double
                colvarValorCapitacaoAtual.MaxLength = 0
                colvarValorCapitacaoAtual.AutoIncrement = False
                colvarValorCapitacaoAtual.IsNullable = True
                colvarValorCapitacaoAtual.IsPrimaryKey = False
                colvarValorCapitacaoAtual.IsForeignKey = False
                colvarValorCapitacaoAtual.IsReadOnly = False
                ' ValorCapitacao_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarValorCapitacaoAtual)

                ' Slot 36, the partner of slot 12.
                Dim colvarNumeroElementosAgregadoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNumeroElementosAgregadoAtual.ColumnName = "NumeroElementosAgregado_Atual"
                ' Int32 read as Integer?, and 0 when null.
                colvarNumeroElementosAgregadoAtual.DataType = DbType.Int32
                colvarNumeroElementosAgregadoAtual.MaxLength = 0
                colvarNumeroElementosAgregadoAtual.AutoIncrement = False
                colvarNumeroElementosAgregadoAtual.IsNullable = True
                colvarNumeroElementosAgregadoAtual.IsPrimaryKey = False
                colvarNumeroElementosAgregadoAtual.IsForeignKey = False
                colvarNumeroElementosAgregadoAtual.IsReadOnly = False
                ' NumeroElementosAgregado_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarNumeroElementosAgregadoAtual)

                ' Slot 37, the partner of slot 13.
                Dim colvarMudouEscalaoManualAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMudouEscalaoManualAtual.ColumnName = "MudouEscalaoManual_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarMudouEscalaoManualAtual.DataType = DbType.Boolean
                colvarMudouEscalaoManualAtual.MaxLength = 0
                colvarMudouEscalaoManualAtual.AutoIncrement = False
                colvarMudouEscalaoManualAtual.IsNullable = True
                colvarMudouEscalaoManualAtual.IsPrimaryKey = False
                colvarMudouEscalaoManualAtual.IsForeignKey = False
                colvarMudouEscalaoManualAtual.IsReadOnly = False
                ' MudouEscalaoManual_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarMudouEscalaoManualAtual)

                ' Slot 38, the partner of slot 14.
                Dim colvarFichaIncompletaAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFichaIncompletaAtual.ColumnName = "FichaIncompleta_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarFichaIncompletaAtual.DataType = DbType.Boolean
                colvarFichaIncompletaAtual.MaxLength = 0
                colvarFichaIncompletaAtual.AutoIncrement = False
                colvarFichaIncompletaAtual.IsNullable = True
                colvarFichaIncompletaAtual.IsPrimaryKey = False
                colvarFichaIncompletaAtual.IsForeignKey = False
                colvarFichaIncompletaAtual.IsReadOnly = False
                ' FichaIncompleta_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarFichaIncompletaAtual)

                ' Slot 39, the partner of slot 15.
                Dim colvarAlunoNEEAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarAlunoNEEAtual.ColumnName = "AlunoNEE_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarAlunoNEEAtual.DataType = DbType.Boolean
                colvarAlunoNEEAtual.MaxLength = 0
                colvarAlunoNEEAtual.AutoIncrement = False
                colvarAlunoNEEAtual.IsNullable = True
                colvarAlunoNEEAtual.IsPrimaryKey = False
                colvarAlunoNEEAtual.IsForeignKey = False
                colvarAlunoNEEAtual.IsReadOnly = False
                ' AlunoNEE_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarAlunoNEEAtual)

                ' Slot 40, the partner of slot 16.
                Dim colvarEmprestimoLivrosAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarEmprestimoLivrosAtual.ColumnName = "EmprestimoLivros_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarEmprestimoLivrosAtual.DataType = DbType.Boolean
                colvarEmprestimoLivrosAtual.MaxLength = 0
                colvarEmprestimoLivrosAtual.AutoIncrement = False
                colvarEmprestimoLivrosAtual.IsNullable = True
                colvarEmprestimoLivrosAtual.IsPrimaryKey = False
                colvarEmprestimoLivrosAtual.IsForeignKey = False
                colvarEmprestimoLivrosAtual.IsReadOnly = False
                ' EmprestimoLivros_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarEmprestimoLivrosAtual)

                ' Slot 41, the partner of slot 17.
                Dim colvarSemLivrosAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarSemLivrosAtual.ColumnName = "SemLivros_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarSemLivrosAtual.DataType = DbType.Boolean
                colvarSemLivrosAtual.MaxLength = 0
                colvarSemLivrosAtual.AutoIncrement = False
                colvarSemLivrosAtual.IsNullable = True
                colvarSemLivrosAtual.IsPrimaryKey = False
                colvarSemLivrosAtual.IsForeignKey = False
                colvarSemLivrosAtual.IsReadOnly = False
                ' SemLivros_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarSemLivrosAtual)

                ' Slot 42, the partner of slot 18.
                Dim colvarInstitucionalizadoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarInstitucionalizadoAtual.ColumnName = "Institucionalizado_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarInstitucionalizadoAtual.DataType = DbType.Boolean
                colvarInstitucionalizadoAtual.MaxLength = 0
                colvarInstitucionalizadoAtual.AutoIncrement = False
                colvarInstitucionalizadoAtual.IsNullable = True
                colvarInstitucionalizadoAtual.IsPrimaryKey = False
                colvarInstitucionalizadoAtual.IsForeignKey = False
                colvarInstitucionalizadoAtual.IsReadOnly = False
                ' Institucionalizado_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarInstitucionalizadoAtual)

                ' Slot 43. The database name is upper-case "RSI_Atual", while the property is
                ' Rsi_Atual.
                Dim colvarRSIAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarRSIAtual.ColumnName = "RSI_Atual"
                ' Boolean, read through Columns.Rsi_Atual, whose value is this upper-case name.
                colvarRSIAtual.DataType = DbType.Boolean
                colvarRSIAtual.MaxLength = 0
                colvarRSIAtual.AutoIncrement = False
                colvarRSIAtual.IsNullable = True
                colvarRSIAtual.IsPrimaryKey = False
                colvarRSIAtual.IsForeignKey = False
                colvarRSIAtual.IsReadOnly = False
                ' Rsi_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarRSIAtual)

                ' Slot 44, the partner of slot 20.
                Dim colvarTemIrmaosAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTemIrmaosAtual.ColumnName = "TemIrmaos_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarTemIrmaosAtual.DataType = DbType.Boolean
                colvarTemIrmaosAtual.MaxLength = 0
                colvarTemIrmaosAtual.AutoIncrement = False
                colvarTemIrmaosAtual.IsNullable = True
                colvarTemIrmaosAtual.IsPrimaryKey = False
                colvarTemIrmaosAtual.IsForeignKey = False
                colvarTemIrmaosAtual.IsReadOnly = False
                ' TemIrmaos_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarTemIrmaosAtual)

                ' Slot 45. Unbounded text, as for slot 21.
                Dim colvarObservacoesAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarObservacoesAtual.ColumnName = "Observacoes_Atual"
                ' AnsiString read as String, with Nothing for null.
                colvarObservacoesAtual.DataType = DbType.AnsiString
                colvarObservacoesAtual.MaxLength = Integer.MaxValue
                colvarObservacoesAtual.AutoIncrement = False
                colvarObservacoesAtual.IsNullable = True
                colvarObservacoesAtual.IsPrimaryKey = False
                colvarObservacoesAtual.IsForeignKey = False
                colvarObservacoesAtual.IsReadOnly = False
                ' Observacoes_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarObservacoesAtual)

                ' Slot 46, the partner of slot 22.
                Dim colvarNaoAtribuirAseAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNaoAtribuirAseAtual.ColumnName = "NaoAtribuirAse_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarNaoAtribuirAseAtual.DataType = DbType.Boolean
                colvarNaoAtribuirAseAtual.MaxLength = 0
                colvarNaoAtribuirAseAtual.AutoIncrement = False
                colvarNaoAtribuirAseAtual.IsNullable = True
                colvarNaoAtribuirAseAtual.IsPrimaryKey = False
                colvarNaoAtribuirAseAtual.IsForeignKey = False
                colvarNaoAtribuirAseAtual.IsReadOnly = False
                ' NaoAtribuirAse_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarNaoAtribuirAseAtual)

                ' Slot 47. Int32, as for slot 23.
                Dim colvarEscAbonoFamiliaAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarEscAbonoFamiliaAtual.ColumnName = "EscAbonoFamilia_Atual"
                ' Int32, so EscAbonoFamilia_Atual reads it as Integer? with 0 for null, not as a
                ' flag.
                colvarEscAbonoFamiliaAtual.DataType = DbType.Int32
                colvarEscAbonoFamiliaAtual.MaxLength = 0
                colvarEscAbonoFamiliaAtual.AutoIncrement = False
                colvarEscAbonoFamiliaAtual.IsNullable = True
                colvarEscAbonoFamiliaAtual.IsPrimaryKey = False
                colvarEscAbonoFamiliaAtual.IsForeignKey = False
                colvarEscAbonoFamiliaAtual.IsReadOnly = False
                ' EscAbonoFamilia_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarEscAbonoFamiliaAtual)

                ' Slot 48, the partner of slot 24.
                Dim colvarMatriculaGalmelioAlunosAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMatriculaGalmelioAlunosAtual.ColumnName = "MatriculaGalmelioAlunos_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarMatriculaGalmelioAlunosAtual.DataType = DbType.Boolean
                colvarMatriculaGalmelioAlunosAtual.MaxLength = 0
                colvarMatriculaGalmelioAlunosAtual.AutoIncrement = False
                colvarMatriculaGalmelioAlunosAtual.IsNullable = True
                colvarMatriculaGalmelioAlunosAtual.IsPrimaryKey = False
                colvarMatriculaGalmelioAlunosAtual.IsForeignKey = False
                colvarMatriculaGalmelioAlunosAtual.IsReadOnly = False
                ' MatriculaGalmelioAlunos_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarMatriculaGalmelioAlunosAtual)

                ' Slot 49, the partner of slot 25.
                Dim colvarMatriculaGalmelioProfissionalAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMatriculaGalmelioProfissionalAtual.ColumnName = "MatriculaGalmelioProfissional_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarMatriculaGalmelioProfissionalAtual.DataType = DbType.Boolean
                colvarMatriculaGalmelioProfissionalAtual.MaxLength = 0
                colvarMatriculaGalmelioProfissionalAtual.AutoIncrement = False
                colvarMatriculaGalmelioProfissionalAtual.IsNullable = True
                colvarMatriculaGalmelioProfissionalAtual.IsPrimaryKey = False
                colvarMatriculaGalmelioProfissionalAtual.IsForeignKey = False
                colvarMatriculaGalmelioProfissionalAtual.IsReadOnly = False
                ' MatriculaGalmelioProfissional_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarMatriculaGalmelioProfissionalAtual)

                ' Slot 50, the partner of slot 26.
                Dim colvarMatriculaGalmelioEFAAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarMatriculaGalmelioEFAAtual.ColumnName = "MatriculaGalmelioEFA_Atual"
                ' Boolean read as Boolean?, and False when null.
                colvarMatriculaGalmelioEFAAtual.DataType = DbType.Boolean
                colvarMatriculaGalmelioEFAAtual.MaxLength = 0
                colvarMatriculaGalmelioEFAAtual.AutoIncrement = False
                colvarMatriculaGalmelioEFAAtual.IsNullable = True
                colvarMatriculaGalmelioEFAAtual.IsPrimaryKey = False
                colvarMatriculaGalmelioEFAAtual.IsForeignKey = False
                colvarMatriculaGalmelioEFAAtual.IsReadOnly = False
                ' MatriculaGalmelioEFA_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarMatriculaGalmelioEFAAtual)

                ' Slot 51. Nullable DateTime, the partner of slot 27.
                Dim colvarDataUltimaAlteracaoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDataUltimaAlteracaoAtual.ColumnName = "DataUltimaAlteracao_Atual"
                ' DateTime read as Date?, and 1 January 1900 when null.
                colvarDataUltimaAlteracaoAtual.DataType = DbType.DateTime
                colvarDataUltimaAlteracaoAtual.MaxLength = 0
                colvarDataUltimaAlteracaoAtual.AutoIncrement = False
                colvarDataUltimaAlteracaoAtual.IsNullable = True
                colvarDataUltimaAlteracaoAtual.IsPrimaryKey = False
                colvarDataUltimaAlteracaoAtual.IsForeignKey = False
                colvarDataUltimaAlteracaoAtual.IsReadOnly = False
                ' DataUltimaAlteracao_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarDataUltimaAlteracaoAtual)

                ' Slot 52, the last column of the _Atual block. AnsiString capped at 500
                ' characters.
                Dim colvarObservacoesAlteracaoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarObservacoesAlteracaoAtual.ColumnName = "ObservacoesAlteracao_Atual"
                colvarObservacoesAlteracaoAtual.DataType = DbType.AnsiString
                ' The ObservacoesAlteracao_Atual setter does not check this 500 limit.
                colvarObservacoesAlteracaoAtual.MaxLength = 500
                colvarObservacoesAlteracaoAtual.AutoIncrement = False
                colvarObservacoesAlteracaoAtual.IsNullable = True
                colvarObservacoesAlteracaoAtual.IsPrimaryKey = False
                colvarObservacoesAlteracaoAtual.IsForeignKey = False
                colvarObservacoesAlteracaoAtual.IsReadOnly = False
                ' ObservacoesAlteracao_AtualColumn returns this object.
                tblSchema.Columns.Add(colvarObservacoesAlteracaoAtual)

                ' Slot 53, the first audit column. Here it is an ordinary nullable column with no
                ' default, so a value is stored only if a caller sets one.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' The name matches Columns.CreatedOn exactly, with no change of case.
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' DateTime, read as Date? by CreatedOn and by CreatedOnHasValue.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                ' CreatedOnColumn returns this object.
                tblSchema.Columns.Add(colvarCreatedOn)

                ' Slot 54. AnsiString capped at 250 characters; CreatedBy, ModifiedBy and
                ' DeletedBy share this cap.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' The CreatedBy setter does not check this 250 limit.
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                ' CreatedByColumn returns this object.
                tblSchema.Columns.Add(colvarCreatedBy)

                ' Slot 55. Nullable DateTime.
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                ' DateTime read as Date?. ModifiedOn gives 1 January 1900 when null.
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                ' ModifiedOnColumn returns this object.
                tblSchema.Columns.Add(colvarModifiedOn)

                ' Slot 56. Capped at 250 characters.
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                ' The ModifiedBy setter does not check this 250 limit.
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                ' ModifiedByColumn returns this object.
                tblSchema.Columns.Add(colvarModifiedBy)

                ' Slot 57. Nullable DateTime.
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                ' DateTime read as Date?. DeletedOn gives 1 January 1900 when null.
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                ' Nullable. DeletedOnHasValue reading False is how a row with no DeletedOn value
                ' shows up.
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                ' DeletedOnColumn returns this object.
                tblSchema.Columns.Add(colvarDeletedOn)

                ' Slot 58, the last slot; DeletedByColumn reads it.
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                ' The DeletedBy setter does not check this 250 limit.
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                ' The last Add. BaseSchema is assigned only after it, so within this build Schema
                ' never hands out a table with fewer than 59 columns.
                tblSchema.Columns.Add(colvarDeletedBy)

                ' Schema checks BaseSchema for Nothing, so from here on it returns this table
                ' without rebuilding it.
                BaseSchema = tblSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("S_CandidaturasLog", tblSchema)
            End If
        End Sub
        ''' <summary>
        ''' Returns a query bound to S_CandidaturasLog. Reading Schema builds the table description
        ''' first if no instance has done so.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call builds a new Query over the shared schema, so conditions added to one
            ' query object do not carry into the next call's result.
            Return New Query(Schema)
        End Function
        #End Region

        #Region ".Properties"

        ''' <summary>
        ''' The identity key. Callers set it by hand only for the Update path, where it picks the
        ''' row to overwrite. After Insert the database supplies it.
        ''' </summary>
        <XmlAttribute("Pk_CandidaturasLog")> _
        Public Property Pk_CandidaturasLog() As Integer
            Get
                ' No null test and no fallback, unlike the other number properties, because the
                ' key column is declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_CandidaturasLog)
            End Get
            Set(value As Integer)
                ' Value is the setter's value parameter, since VB names ignore case. Update
                ' assigns the key here so that the save knows which row to overwrite.
                SetColumnValue(Columns.Pk_CandidaturasLog, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null FK_Aluno reads as 0, so 0 here does not show whether the column is null or holds
        ''' a stored 0; check Fk_AlunoHasValue. The setter always stores a number and never clears
        ''' to null.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                ' Each getter of this kind reads the column twice, once for the null test and once
                ' for the value. The value is converted to the non-nullable type only after the
                ' null test.
                If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) Is Nothing Then
                    ' XmlSerializer cannot write a Nullable value as an attribute, so this
                    ' XmlAttribute property is a plain Integer and a null has to become some
                    ' Integer. Here that Integer is 0.
                    Return 0
                Else
                    ' Reached only when the test above found a value, so the Integer? narrows to
                    ' Integer without a null. A stored 57 returns 57.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                End If
            End Get
            Set(value As Integer)
                ' Boxes the Integer and stores it. Afterwards Fk_AlunoHasValue reads True, even
                ' when the value written is 0.
                SetColumnValue(Columns.Fk_Aluno, Value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; only the value attribute is serialized. So a
        ''' null column is written as its fallback (0 here) and is read back as that stored value,
        ''' not as null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                ' IsNot Nothing on the Integer? read: a null gives False, and any stored number, 0
                ' included, gives True.
                If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Setting False is the only way to put null back in the column. The plain property
                ' setter always stores a value.
                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                    Exit Property
                End If
                ' Setting True fills a null column with the fallback and never overwrites an
                ' existing value. For example, 57 stays 57, while null becomes 0.
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                    ' value is already True on this path, so only the null test decides.
                    If value And Not val.HasValue Then
                        ' After this write Fk_Aluno still reads 0, exactly as it did for null.
                        ' Only Fk_AlunoHasValue changes, from False to True.
                        SetColumnValue(Columns.Fk_Aluno, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null AnoLectivo reads as 0. Use AnoLectivoHasValue to tell a missing year from a
        ''' stored 0.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                ' Same double read as Fk_Aluno: one GetColumnValue call for the test and a second
                ' one for the value.
                If GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing Then
                    Return 0
                Else
                    ' For a stored 3 this second read returns 3, narrowed from Integer? to
                    ' Integer.
                    Return GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                End If
            End Get
            Set(value As Integer)
                ' Writing 0 here makes AnoLectivoHasValue True, although AnoLectivo then shows the
                ' same 0 it shows for null.
                SetColumnValue(Columns.AnoLectivo, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears the column to null. True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property AnoLectivoHasValue() As Boolean
            Get
                ' The nullable read keeps null distinct from 0, which AnoLectivo cannot do.
                If GetColumnValue(Of Integer?)(Columns.AnoLectivo) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Passing Nothing rather than 0 is what leaves the column null. After this,
                    ' AnoLectivo reads 0 and AnoLectivoHasValue reads False.
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                    If value And Not val.HasValue Then
                        ' Reached only when the column was null. AnoLectivo read 0 before and
                        ' after, so only AnoLectivoHasValue changes.
                        SetColumnValue(Columns.AnoLectivo, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged. The schema caps the column at 255 characters.
        ''' </summary>
        <XmlAttribute("TipoLOG")> _
        Public Property TipoLOG() As String
            Get
                ' No null test, since a String can hold Nothing. A null column comes back as
                ' Nothing rather than as a fallback.
                Return GetColumnValue(Of String)(Columns.TipoLOG)
            End Get
            Set(value As String)
                ' Stores the string as given, Nothing included. Assigning Nothing is how this
                ' column is cleared to null, because there is no TipoLOGHasValue.
                SetColumnValue(Columns.TipoLOG, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null FK_Candidatura reads as 0, indistinguishable from a stored 0 without
        ''' Fk_CandidaturaHasValue.
        ''' </summary>
        <XmlAttribute("Fk_Candidatura")> _
        Public Property Fk_Candidatura() As Integer
            Get
                ' The first read only decides between the fallback and a second read of the same
                ' column.
                If GetColumnValue(Of Integer?)(Columns.Fk_Candidatura) Is Nothing Then
                    Return 0
                Else
                    ' A stored 7 returns 7. A stored 0 returns 0, the same as the fallback above.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
                End If
            End Get
            Set(value As Integer)
                ' Writing any Integer, 0 included, leaves Fk_CandidaturaHasValue True afterwards.
                SetColumnValue(Columns.Fk_Candidatura, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True fills a null with 0 and leaves any set value alone.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_CandidaturaHasValue() As Boolean
            Get
                ' IsNot Nothing on the Integer? read tells a null from a stored 0, which
                ' Fk_Candidatura cannot do.
                If GetColumnValue(Of Integer?)(Columns.Fk_Candidatura) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Nothing clears the column. Afterwards Fk_Candidatura reads 0 and
                    ' Fk_CandidaturaHasValue reads False.
                    SetColumnValue(Columns.Fk_Candidatura, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
                    If value And Not val.HasValue Then
                        ' Only for a null column: a stored 7 fails the HasValue test above and is
                        ' kept.
                        SetColumnValue(Columns.Fk_Candidatura, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0. The _Atual counterpart is Fk_Matricula_Atual.
        ''' </summary>
        <XmlAttribute("Fk_Matricula_Inicial")> _
        Public Property Fk_Matricula_Inicial() As Integer
            Get
                ' Null test on the Integer? read, done before any conversion to Integer.
                If GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Inicial) Is Nothing Then
                    Return 0
                Else
                    ' Second read of the same column, which is now known to hold a number.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Inicial)
                End If
            End Get
            Set(value As Integer)
                ' Stores the Integer. From here on Fk_Matricula_InicialHasValue reads True until
                ' it is set False.
                SetColumnValue(Columns.Fk_Matricula_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Matricula_InicialHasValue() As Boolean
            Get
                ' A null gives False. A stored number, 0 included, gives True.
                If GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Nothing clears the column to null, which the Integer property setter cannot
                    ' do.
                    SetColumnValue(Columns.Fk_Matricula_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Inicial)
                    If value And Not val.HasValue Then
                        ' Reached only for a null column. A stored 15 stays 15.
                        SetColumnValue(Columns.Fk_Matricula_Inicial, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_Ano_Inicial")> _
        Public Property Fk_Ano_Inicial() As Integer
            Get
                ' Tested as Integer? so that a null never reaches the Integer return.
                If GetColumnValue(Of Integer?)(Columns.Fk_Ano_Inicial) Is Nothing Then
                    Return 0
                Else
                    ' A stored 2 returns 2. This branch runs only when the test above found a
                    ' value.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Ano_Inicial)
                End If
            End Get
            Set(value As Integer)
                ' The Integer is stored as given, so a 0 becomes a real stored 0, not a null.
                SetColumnValue(Columns.Fk_Ano_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Ano_InicialHasValue() As Boolean
            Get
                ' Reports null as False, which Fk_Ano_Inicial can show only as 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_Ano_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, and Fk_Ano_Inicial then reads 0 again.
                    SetColumnValue(Columns.Fk_Ano_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano_Inicial)
                    If value And Not val.HasValue Then
                        ' Fills a null with 0. For a column already holding 2, val.HasValue is
                        ' True and nothing is written.
                        SetColumnValue(Columns.Fk_Ano_Inicial, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_Turma_Inicial")> _
        Public Property Fk_Turma_Inicial() As Integer
            Get
                ' Null check on the nullable read, the same two-read pattern as in the other
                ' Integer properties.
                If GetColumnValue(Of Integer?)(Columns.Fk_Turma_Inicial) Is Nothing Then
                    Return 0
                Else
                    ' Narrowed from Integer? to Integer now that the value is known to be present.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Turma_Inicial)
                End If
            End Get
            Set(value As Integer)
                ' After this, Fk_Turma_InicialHasValue reads True, whatever Integer was written.
                SetColumnValue(Columns.Fk_Turma_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Turma_InicialHasValue() As Boolean
            Get
                ' The only way to see a null in this column, since Fk_Turma_Inicial shows it as 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_Turma_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. A following read of Fk_Turma_Inicial gives 0, and a read of
                    ' this property gives False.
                    SetColumnValue(Columns.Fk_Turma_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma_Inicial)
                    If value And Not val.HasValue Then
                        ' Stores 0 only where nothing was stored. An existing number is kept.
                        SetColumnValue(Columns.Fk_Turma_Inicial, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; at most 200 characters per the schema.
        ''' </summary>
        <XmlAttribute("NomeTurma_Inicial")> _
        Public Property NomeTurma_Inicial() As String
            Get
                ' Returned as stored: Nothing for a null column, otherwise the text as read.
                Return GetColumnValue(Of String)(Columns.NomeTurma_Inicial)
            End Get
            Set(value As String)
                ' Nothing clears the column. This setter stores any other string as given,
                ' whatever its length.
                SetColumnValue(Columns.NomeTurma_Inicial, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null flag reads as False, so False alone does not mean the flag was recorded; check
        ''' Repetente_InicialHasValue.
        ''' </summary>
        <XmlAttribute("Repetente_Inicial")> _
        Public Property Repetente_Inicial() As Boolean
            Get
                ' Tested as Boolean? so that a null can be mapped to False before the Boolean
                ' return.
                If GetColumnValue(Of Boolean?)(Columns.Repetente_Inicial) Is Nothing Then
                    Return False
                Else
                    ' A stored True returns True. A stored False returns False, the same as the
                    ' fallback.
                    Return GetColumnValue(Of Boolean?)(Columns.Repetente_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Writing False stores a real False, after which Repetente_InicialHasValue reads
                ' True.
                SetColumnValue(Columns.Repetente_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears the flag to null. True stores False only when it is null; a stored True is
        ''' kept.
        ''' </summary>
        <XmlIgnore()>
        Public Property Repetente_InicialHasValue() As Boolean
            Get
                ' A null gives False here, even though Repetente_Inicial also reads False for it.
                ' A stored False gives True.
                If GetColumnValue(Of Boolean?)(Columns.Repetente_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears the flag to null. Repetente_Inicial keeps reading False.
                    SetColumnValue(Columns.Repetente_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Repetente_Inicial)
                    If value And Not val.HasValue Then
                        ' Fills a null with False, so the getter's answer does not change. Only
                        ' HasValue moves to True.
                        SetColumnValue(Columns.Repetente_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_Escalao_Inicial")> _
        Public Property Fk_Escalao_Inicial() As Integer
            Get
                ' Nullable read first. The fallback for null is 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Inicial) Is Nothing Then
                    Return 0
                Else
                    ' A stored 3 returns 3.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Inicial)
                End If
            End Get
            Set(value As Integer)
                ' Stores the Integer. A 0 here becomes a stored 0, which
                ' Fk_Escalao_InicialHasValue reports as True.
                SetColumnValue(Columns.Fk_Escalao_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Escalao_InicialHasValue() As Boolean
            Get
                ' Tells null from 0, which matters when this value is compared with
                ' Fk_Escalao_Atual.
                If GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, after which the getter falls back to 0.
                    SetColumnValue(Columns.Fk_Escalao_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Inicial)
                    If value And Not val.HasValue Then
                        ' Only a null is filled. A stored 3 is left as 3.
                        SetColumnValue(Columns.Fk_Escalao_Inicial, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.0, which cannot be told from a stored zero without
        ''' ValorCapitacao_InicialHasValue.
        ''' </summary>
        <XmlAttribute("ValorCapitacao_Inicial")> _
        Public Property ValorCapitacao_Inicial() As Double
            Get
                ' Read as Double? so that a null can become 0 before the Double return.
                If GetColumnValue(Of Double?)(Columns.ValorCapitacao_Inicial) Is Nothing Then
                    Return 0
                Else
                    ' A stored 12.5 returns 12.5.
                    Return GetColumnValue(Of Double?)(Columns.ValorCapitacao_Inicial)
                End If
            End Get
            Set(value As Double)
                ' Stores the Double as given. A 0.0 becomes a stored zero, which
                ' ValorCapitacao_InicialHasValue reports as True.
                SetColumnValue(Columns.ValorCapitacao_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null. True fills a null with zero and keeps any existing amount.
        ''' </summary>
        <XmlIgnore()>
        Public Property ValorCapitacao_InicialHasValue() As Boolean
            Get
                ' A null gives False. Any stored amount, zero included, gives True.
                If GetColumnValue(Of Double?)(Columns.ValorCapitacao_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears the amount to null. ValorCapitacao_Inicial then reads 0.
                    SetColumnValue(Columns.ValorCapitacao_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorCapitacao_Inicial)
                    If value And Not val.HasValue Then
                        ' Writes zero only for a null column. An amount such as 12.5 is kept.
                        SetColumnValue(Columns.ValorCapitacao_Inicial, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0, the same as a stored count of zero.
        ''' </summary>
        <XmlAttribute("NumeroElementosAgregado_Inicial")> _
        Public Property NumeroElementosAgregado_Inicial() As Integer
            Get
                ' Integer? read, with null mapped to 0.
                If GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Inicial) Is Nothing Then
                    Return 0
                Else
                    ' A stored 4 returns 4.
                    Return GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Inicial)
                End If
            End Get
            Set(value As Integer)
                ' Storing 0 records an explicit zero count, which only
                ' NumeroElementosAgregado_InicialHasValue can show.
                SetColumnValue(Columns.NumeroElementosAgregado_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property NumeroElementosAgregado_InicialHasValue() As Boolean
            Get
                ' Tells a missing count (False) from a stored 0 (True).
                If GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' After this, NumeroElementosAgregado_Inicial reads 0 and this property reads
                    ' False.
                    SetColumnValue(Columns.NumeroElementosAgregado_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Inicial)
                    If value And Not val.HasValue Then
                        ' A null becomes 0. A stored 4 fails the HasValue test above and is not
                        ' touched.
                        SetColumnValue(Columns.NumeroElementosAgregado_Inicial, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MudouEscalaoManual_Inicial")> _
        Public Property MudouEscalaoManual_Inicial() As Boolean
            Get
                ' Boolean? read, so that a null can be turned into False.
                If GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Writes a real True or False. HasValue reads True afterwards either way.
                SetColumnValue(Columns.MudouEscalaoManual_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MudouEscalaoManual_InicialHasValue() As Boolean
            Get
                ' Only here does a null show as False while a stored False shows as True.
                If GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears the flag. The Boolean property still reads False.
                    SetColumnValue(Columns.MudouEscalaoManual_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Inicial)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored True is kept, because val.HasValue is
                        ' True.
                        SetColumnValue(Columns.MudouEscalaoManual_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("FichaIncompleta_Inicial")> _
        Public Property FichaIncompleta_Inicial() As Boolean
            Get
                ' Nullable read first, with False as the fallback for null.
                If GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Second read of the same flag, which is known here to hold True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Assigning False stores False rather than clearing, so
                ' FichaIncompleta_InicialHasValue becomes True.
                SetColumnValue(Columns.FichaIncompleta_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property FichaIncompleta_InicialHasValue() As Boolean
            Get
                ' False for null, and True for either stored value.
                If GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Puts the flag back to null, which FichaIncompleta_Inicial shows as False.
                    SetColumnValue(Columns.FichaIncompleta_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Inicial)
                    If value And Not val.HasValue Then
                        ' Writes False only into a null flag.
                        SetColumnValue(Columns.FichaIncompleta_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("AlunoNEE_Inicial")> _
        Public Property AlunoNEE_Inicial() As Boolean
            Get
                ' Same pattern: a Boolean? test, then False for null.
                If GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Inicial) Is Nothing Then
                    Return False
                Else
                    ' A stored True returns True.
                    Return GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Any assignment stores a value. This setter offers no way back to null.
                SetColumnValue(Columns.AlunoNEE_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property AlunoNEE_InicialHasValue() As Boolean
            Get
                ' Reads the flag as Boolean?, so that a null is not mistaken for False.
                If GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clearing is done with Nothing. AlunoNEE_Inicial then reads False.
                    SetColumnValue(Columns.AlunoNEE_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Inicial)
                    If value And Not val.HasValue Then
                        ' For a stored True, val.HasValue is True and this write is skipped.
                        SetColumnValue(Columns.AlunoNEE_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("EmprestimoLivros_Inicial")> _
        Public Property EmprestimoLivros_Inicial() As Boolean
            Get
                ' Null maps to False before the Boolean return.
                If GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored flag.
                    Return GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Stores True or False. EmprestimoLivros_InicialHasValue is True after either.
                SetColumnValue(Columns.EmprestimoLivros_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property EmprestimoLivros_InicialHasValue() As Boolean
            Get
                ' Separates a null flag (False) from a stored False (True).
                If GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Back to null. The Boolean property reads False either way.
                    SetColumnValue(Columns.EmprestimoLivros_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Inicial)
                    If value And Not val.HasValue Then
                        ' Only a null flag is filled, and it is filled with False.
                        SetColumnValue(Columns.EmprestimoLivros_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("SemLivros_Inicial")> _
        Public Property SemLivros_Inicial() As Boolean
            Get
                ' Boolean? read, with False standing in for null.
                If GetColumnValue(Of Boolean?)(Columns.SemLivros_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.SemLivros_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the Boolean. This setter never writes null.
                SetColumnValue(Columns.SemLivros_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property SemLivros_InicialHasValue() As Boolean
            Get
                ' True when a flag is stored, whichever value it has.
                If GetColumnValue(Of Boolean?)(Columns.SemLivros_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Sets the column to null. SemLivros_Inicial then reads False.
                    SetColumnValue(Columns.SemLivros_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.SemLivros_Inicial)
                    If value And Not val.HasValue Then
                        ' Stores False in a null flag and leaves a stored True or False alone.
                        SetColumnValue(Columns.SemLivros_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("Institucionalizado_Inicial")> _
        Public Property Institucionalizado_Inicial() As Boolean
            Get
                ' Boolean? read, with False returned for null.
                If GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' A stored False and a null read the same through the getter. Only
                ' Institucionalizado_InicialHasValue tells them apart after this write.
                SetColumnValue(Columns.Institucionalizado_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Institucionalizado_InicialHasValue() As Boolean
            Get
                ' Null gives False. A stored True or False gives True.
                If GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. The getter keeps returning False.
                    SetColumnValue(Columns.Institucionalizado_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Inicial)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored True stays True.
                        SetColumnValue(Columns.Institucionalizado_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' The XML attribute uses the property's casing "Rsi_Inicial", while the database column is
        ''' "RSI_Inicial". A null flag reads as False.
        ''' </summary>
        <XmlAttribute("Rsi_Inicial")> _
        Public Property Rsi_Inicial() As Boolean
            Get
                ' Columns.Rsi_Inicial supplies "RSI_Inicial", so the casing of the property name
                ' plays no part in the lookup.
                If GetColumnValue(Of Boolean?)(Columns.Rsi_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.Rsi_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Writes to the "RSI_Inicial" column through the same Columns field.
                SetColumnValue(Columns.Rsi_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Rsi_InicialHasValue() As Boolean
            Get
                ' Null gives False, and any stored flag gives True.
                If GetColumnValue(Of Boolean?)(Columns.Rsi_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears the "RSI_Inicial" column to null.
                    SetColumnValue(Columns.Rsi_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Rsi_Inicial)
                    If value And Not val.HasValue Then
                        ' Only a null flag becomes False.
                        SetColumnValue(Columns.Rsi_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("TemIrmaos_Inicial")> _
        Public Property TemIrmaos_Inicial() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Stores a value. TemIrmaos_InicialHasValue reads True afterwards.
                SetColumnValue(Columns.TemIrmaos_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property TemIrmaos_InicialHasValue() As Boolean
            Get
                ' Tells a null flag from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Back to null. TemIrmaos_Inicial reads False either way.
                    SetColumnValue(Columns.TemIrmaos_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Inicial)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored flag is kept.
                        SetColumnValue(Columns.TemIrmaos_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; the column is unbounded text.
        ''' </summary>
        <XmlAttribute("Observacoes_Inicial")> _
        Public Property Observacoes_Inicial() As String
            Get
                ' No fallback: a null column returns Nothing.
                Return GetColumnValue(Of String)(Columns.Observacoes_Inicial)
            End Get
            Set(value As String)
                ' Assigning Nothing clears the column. Text columns have no HasValue companion.
                SetColumnValue(Columns.Observacoes_Inicial, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("NaoAtribuirAse_Inicial")> _
        Public Property NaoAtribuirAse_Inicial() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Stores a value, never null.
                SetColumnValue(Columns.NaoAtribuirAse_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property NaoAtribuirAse_InicialHasValue() As Boolean
            Get
                ' A null flag gives False, and a stored False gives True.
                If GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. NaoAtribuirAse_Inicial then reads False.
                    SetColumnValue(Columns.NaoAtribuirAse_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Inicial)
                    If value And Not val.HasValue Then
                        ' Fills only a null flag, with False.
                        SetColumnValue(Columns.NaoAtribuirAse_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' An integer, not a flag. A null value reads as 0.
        ''' </summary>
        <XmlAttribute("EscAbonoFamilia_Inicial")> _
        Public Property EscAbonoFamilia_Inicial() As Integer
            Get
                ' Read as Integer?, not Boolean?, to match the Int32 column.
                If GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Inicial) Is Nothing Then
                    Return 0
                Else
                    ' A stored 2 returns 2.
                    Return GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Inicial)
                End If
            End Get
            Set(value As Integer)
                ' Any Integer is stored. The setter does not limit the range.
                SetColumnValue(Columns.EscAbonoFamilia_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property EscAbonoFamilia_InicialHasValue() As Boolean
            Get
                ' A null gives False, and a stored 0 gives True.
                If GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. EscAbonoFamilia_Inicial then reads 0.
                    SetColumnValue(Columns.EscAbonoFamilia_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Inicial)
                    If value And Not val.HasValue Then
                        ' Fills a null with 0, the Integer fallback, not with False.
                        SetColumnValue(Columns.EscAbonoFamilia_Inicial, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MatriculaGalmelioAlunos_Inicial")> _
        Public Property MatriculaGalmelioAlunos_Inicial() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. MatriculaGalmelioAlunos_InicialHasValue reads True afterwards.
                SetColumnValue(Columns.MatriculaGalmelioAlunos_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MatriculaGalmelioAlunos_InicialHasValue() As Boolean
            Get
                ' Null gives False, and either stored value gives True.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as False.
                    SetColumnValue(Columns.MatriculaGalmelioAlunos_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Inicial)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored True stays True.
                        SetColumnValue(Columns.MatriculaGalmelioAlunos_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MatriculaGalmelioProfissional_Inicial")> _
        Public Property MatriculaGalmelioProfissional_Inicial() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Stores True or False, never null.
                SetColumnValue(Columns.MatriculaGalmelioProfissional_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MatriculaGalmelioProfissional_InicialHasValue() As Boolean
            Get
                ' Tells a null flag from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. The getter then returns False.
                    SetColumnValue(Columns.MatriculaGalmelioProfissional_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Inicial)
                    If value And Not val.HasValue Then
                        ' Only a null flag is filled with False.
                        SetColumnValue(Columns.MatriculaGalmelioProfissional_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MatriculaGalmelioEFA_Inicial")> _
        Public Property MatriculaGalmelioEFA_Inicial() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Inicial) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Inicial)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. MatriculaGalmelioEFA_InicialHasValue reads True afterwards.
                SetColumnValue(Columns.MatriculaGalmelioEFA_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MatriculaGalmelioEFA_InicialHasValue() As Boolean
            Get
                ' Null gives False, and either stored value gives True.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, and the getter reads False.
                    SetColumnValue(Columns.MatriculaGalmelioEFA_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Inicial)
                    If value And Not val.HasValue Then
                        ' A null becomes False. An existing value is kept.
                        SetColumnValue(Columns.MatriculaGalmelioEFA_Inicial, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null date reads as 1 January 1900. That is also the date HasValue = True stores, so
        ''' compare dates only after checking DataUltimaAlteracao_InicialHasValue.
        ''' </summary>
        <XmlAttribute("DataUltimaAlteracao_Inicial")> _
        Public Property DataUltimaAlteracao_Inicial() As Date
            Get
                ' Tested as Date?, because Date is a value type and cannot itself be null.
                If GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Inicial) Is Nothing Then
                    ' Date is a value type, so the property cannot return a null. This fixed date
                    ' is returned instead.
                    Return New Date(1900, 1, 1)
                Else
                    ' A stored date is returned as read, including its time part.
                    Return GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Inicial)
                End If
            End Get
            Set(value As Date)
                ' Stores the Date as given, time included. DataUltimaAlteracao_InicialHasValue
                ' then reads True.
                SetColumnValue(Columns.DataUltimaAlteracao_Inicial, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null. True stores 1 January 1900 only when the column is null; an
        ''' existing date is kept.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataUltimaAlteracao_InicialHasValue() As Boolean
            Get
                ' The only reliable null test for this column, since the getter's fallback is
                ' itself a valid date.
                If GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Inicial) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' After this, the getter returns 1 January 1900 and this property returns
                    ' False.
                    SetColumnValue(Columns.DataUltimaAlteracao_Inicial, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Date? = GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Inicial)
                    If value And Not val.HasValue Then
                        ' A null becomes 1 January 1900. A stored date fails the test above and is
                        ' kept.
                        SetColumnValue(Columns.DataUltimaAlteracao_Inicial, New Date(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; at most 500 characters per the schema.
        ''' </summary>
        <XmlAttribute("ObservacoesAlteracao_Inicial")> _
        Public Property ObservacoesAlteracao_Inicial() As String
            Get
                ' Returns Nothing for a null column, otherwise the stored text.
                Return GetColumnValue(Of String)(Columns.ObservacoesAlteracao_Inicial)
            End Get
            Set(value As String)
                ' Nothing clears the column. Any other string is stored as given.
                SetColumnValue(Columns.ObservacoesAlteracao_Inicial, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null value reads as 0. This is the _Atual partner of Fk_Matricula_Inicial.
        ''' </summary>
        <XmlAttribute("Fk_Matricula_Atual")> _
        Public Property Fk_Matricula_Atual() As Integer
            Get
                ' Nullable read first, as in the _Inicial copy.
                If GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Atual) Is Nothing Then
                    Return 0
                Else
                    ' A stored 15 returns 15.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Atual)
                End If
            End Get
            Set(value As Integer)
                ' Stores the Integer. Fk_Matricula_AtualHasValue reads True afterwards, even for
                ' 0.
                SetColumnValue(Columns.Fk_Matricula_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Matricula_AtualHasValue() As Boolean
            Get
                ' Null gives False, and a stored 0 gives True.
                If GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. Fk_Matricula_Atual then reads 0.
                    SetColumnValue(Columns.Fk_Matricula_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null becomes 0. A stored 15 is kept.
                        SetColumnValue(Columns.Fk_Matricula_Atual, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_Ano_Atual")> _
        Public Property Fk_Ano_Atual() As Integer
            Get
                ' Integer? test, with 0 for null.
                If GetColumnValue(Of Integer?)(Columns.Fk_Ano_Atual) Is Nothing Then
                    Return 0
                Else
                    ' A stored 2 returns 2.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Ano_Atual)
                End If
            End Get
            Set(value As Integer)
                ' Stores the Integer. A 0 is a real stored 0, not a null.
                SetColumnValue(Columns.Fk_Ano_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Ano_AtualHasValue() As Boolean
            Get
                ' Tells a null from a stored 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_Ano_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as 0.
                    SetColumnValue(Columns.Fk_Ano_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano_Atual)
                    If value And Not val.HasValue Then
                        ' Fills only a null, with 0.
                        SetColumnValue(Columns.Fk_Ano_Atual, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_Turma_Atual")> _
        Public Property Fk_Turma_Atual() As Integer
            Get
                ' Integer? test, with 0 for null.
                If GetColumnValue(Of Integer?)(Columns.Fk_Turma_Atual) Is Nothing Then
                    Return 0
                Else
                    ' Returns the stored number.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Turma_Atual)
                End If
            End Get
            Set(value As Integer)
                ' Stores the Integer, never null.
                SetColumnValue(Columns.Fk_Turma_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Turma_AtualHasValue() As Boolean
            Get
                ' Null gives False, and any stored number gives True.
                If GetColumnValue(Of Integer?)(Columns.Fk_Turma_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. Fk_Turma_Atual then reads 0.
                    SetColumnValue(Columns.Fk_Turma_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null becomes 0.
                        SetColumnValue(Columns.Fk_Turma_Atual, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; at most 200 characters.
        ''' </summary>
        <XmlAttribute("NomeTurma_Atual")> _
        Public Property NomeTurma_Atual() As String
            Get
                ' Returns Nothing for a null column, otherwise the stored text.
                Return GetColumnValue(Of String)(Columns.NomeTurma_Atual)
            End Get
            Set(value As String)
                ' Nothing clears the column. This setter stores any other string as given.
                SetColumnValue(Columns.NomeTurma_Atual, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("Repetente_Atual")> _
        Public Property Repetente_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.Repetente_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.Repetente_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. Repetente_AtualHasValue reads True afterwards.
                SetColumnValue(Columns.Repetente_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Repetente_AtualHasValue() As Boolean
            Get
                ' Tells a null from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.Repetente_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. Repetente_Atual then reads False.
                    SetColumnValue(Columns.Repetente_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Repetente_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored True stays True.
                        SetColumnValue(Columns.Repetente_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0, so comparing this with Fk_Escalao_Inicial treats null and 0 as
        ''' equal unless the HasValue properties are checked.
        ''' </summary>
        <XmlAttribute("Fk_Escalao_Atual")> _
        Public Property Fk_Escalao_Atual() As Integer
            Get
                ' Integer? test, with 0 for null.
                If GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Atual) Is Nothing Then
                    Return 0
                Else
                    ' A stored 3 returns 3.
                    Return GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Atual)
                End If
            End Get
            Set(value As Integer)
                ' Stores the Integer. A 0 written here is a stored 0 that Fk_Escalao_AtualHasValue
                ' reports as True.
                SetColumnValue(Columns.Fk_Escalao_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_Escalao_AtualHasValue() As Boolean
            Get
                ' Null gives False, and a stored 0 gives True.
                If GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as 0.
                    SetColumnValue(Columns.Fk_Escalao_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escalao_Atual)
                    If value And Not val.HasValue Then
                        ' Fills only a null. A stored 3 is kept.
                        SetColumnValue(Columns.Fk_Escalao_Atual, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.0.
        ''' </summary>
        <XmlAttribute("ValorCapitacao_Atual")> _
        Public Property ValorCapitacao_Atual() As Double
            Get
                ' Double? test, with 0 for null.
                If GetColumnValue(Of Double?)(Columns.ValorCapitacao_Atual) Is Nothing Then
                    Return 0
                Else
                    ' A stored 12.5 returns 12.5.
                    Return GetColumnValue(Of Double?)(Columns.ValorCapitacao_Atual)
                End If
            End Get
            Set(value As Double)
                ' Stores the Double as given. A 0.0 is a stored zero, not a null.
                SetColumnValue(Columns.ValorCapitacao_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True fills a null with zero and keeps any existing amount.
        ''' </summary>
        <XmlIgnore()>
        Public Property ValorCapitacao_AtualHasValue() As Boolean
            Get
                ' Null gives False, and any stored amount gives True.
                If GetColumnValue(Of Double?)(Columns.ValorCapitacao_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears the amount to null. ValorCapitacao_Atual then reads 0.
                    SetColumnValue(Columns.ValorCapitacao_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorCapitacao_Atual)
                    If value And Not val.HasValue Then
                        ' Writes zero only into a null column.
                        SetColumnValue(Columns.ValorCapitacao_Atual, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null value reads as 0.
        ''' </summary>
        <XmlAttribute("NumeroElementosAgregado_Atual")> _
        Public Property NumeroElementosAgregado_Atual() As Integer
            Get
                ' Integer? test, with 0 for null.
                If GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Atual) Is Nothing Then
                    Return 0
                Else
                    ' A stored 4 returns 4.
                    Return GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Atual)
                End If
            End Get
            Set(value As Integer)
                ' Storing 0 records an explicit zero that only
                ' NumeroElementosAgregado_AtualHasValue can show.
                SetColumnValue(Columns.NumeroElementosAgregado_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property NumeroElementosAgregado_AtualHasValue() As Boolean
            Get
                ' Tells a missing count from a stored 0.
                If GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as 0.
                    SetColumnValue(Columns.NumeroElementosAgregado_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroElementosAgregado_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes 0. A stored count is kept.
                        SetColumnValue(Columns.NumeroElementosAgregado_Atual, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MudouEscalaoManual_Atual")> _
        Public Property MudouEscalaoManual_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores True or False, never null.
                SetColumnValue(Columns.MudouEscalaoManual_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MudouEscalaoManual_AtualHasValue() As Boolean
            Get
                ' Null gives False, and either stored value gives True.
                If GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, and the getter reads False.
                    SetColumnValue(Columns.MudouEscalaoManual_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MudouEscalaoManual_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null flag becomes False.
                        SetColumnValue(Columns.MudouEscalaoManual_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("FichaIncompleta_Atual")> _
        Public Property FichaIncompleta_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. FichaIncompleta_AtualHasValue reads True afterwards.
                SetColumnValue(Columns.FichaIncompleta_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property FichaIncompleta_AtualHasValue() As Boolean
            Get
                ' Tells a null from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. FichaIncompleta_Atual then reads False.
                    SetColumnValue(Columns.FichaIncompleta_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.FichaIncompleta_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored True stays True.
                        SetColumnValue(Columns.FichaIncompleta_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("AlunoNEE_Atual")> _
        Public Property AlunoNEE_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores a value. This setter cannot clear to null.
                SetColumnValue(Columns.AlunoNEE_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property AlunoNEE_AtualHasValue() As Boolean
            Get
                ' Null gives False, and either stored value gives True.
                If GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as False.
                    SetColumnValue(Columns.AlunoNEE_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.AlunoNEE_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null flag is filled with False.
                        SetColumnValue(Columns.AlunoNEE_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("EmprestimoLivros_Atual")> _
        Public Property EmprestimoLivros_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores True or False. EmprestimoLivros_AtualHasValue reads True afterwards.
                SetColumnValue(Columns.EmprestimoLivros_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property EmprestimoLivros_AtualHasValue() As Boolean
            Get
                ' Tells a null flag from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. EmprestimoLivros_Atual then reads False.
                    SetColumnValue(Columns.EmprestimoLivros_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.EmprestimoLivros_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored value is kept.
                        SetColumnValue(Columns.EmprestimoLivros_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("SemLivros_Atual")> _
        Public Property SemLivros_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.SemLivros_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.SemLivros_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag, never null.
                SetColumnValue(Columns.SemLivros_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property SemLivros_AtualHasValue() As Boolean
            Get
                ' Null gives False, and either stored value gives True.
                If GetColumnValue(Of Boolean?)(Columns.SemLivros_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, and the getter reads False.
                    SetColumnValue(Columns.SemLivros_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.SemLivros_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null flag becomes False.
                        SetColumnValue(Columns.SemLivros_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("Institucionalizado_Atual")> _
        Public Property Institucionalizado_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. Institucionalizado_AtualHasValue reads True afterwards.
                SetColumnValue(Columns.Institucionalizado_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Institucionalizado_AtualHasValue() As Boolean
            Get
                ' Tells a null from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as False.
                    SetColumnValue(Columns.Institucionalizado_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Institucionalizado_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored True stays True.
                        SetColumnValue(Columns.Institucionalizado_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' The XML attribute is "Rsi_Atual", while the database column is "RSI_Atual". A null flag
        ''' reads as False.
        ''' </summary>
        <XmlAttribute("Rsi_Atual")> _
        Public Property Rsi_Atual() As Boolean
            Get
                ' Columns.Rsi_Atual supplies "RSI_Atual", so the property name's casing plays no
                ' part in the lookup.
                If GetColumnValue(Of Boolean?)(Columns.Rsi_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.Rsi_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Writes to the "RSI_Atual" column through the same Columns field.
                SetColumnValue(Columns.Rsi_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Rsi_AtualHasValue() As Boolean
            Get
                ' Null gives False, and any stored flag gives True.
                If GetColumnValue(Of Boolean?)(Columns.Rsi_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears the "RSI_Atual" column to null.
                    SetColumnValue(Columns.Rsi_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Rsi_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null flag becomes False.
                        SetColumnValue(Columns.Rsi_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("TemIrmaos_Atual")> _
        Public Property TemIrmaos_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. TemIrmaos_AtualHasValue reads True afterwards.
                SetColumnValue(Columns.TemIrmaos_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property TemIrmaos_AtualHasValue() As Boolean
            Get
                ' Tells a null flag from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, and the getter reads False.
                    SetColumnValue(Columns.TemIrmaos_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.TemIrmaos_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored flag is kept.
                        SetColumnValue(Columns.TemIrmaos_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; the column is unbounded text.
        ''' </summary>
        <XmlAttribute("Observacoes_Atual")> _
        Public Property Observacoes_Atual() As String
            Get
                ' No fallback: a null column returns Nothing.
                Return GetColumnValue(Of String)(Columns.Observacoes_Atual)
            End Get
            Set(value As String)
                ' Assigning Nothing clears the column. Any other string is stored as given.
                SetColumnValue(Columns.Observacoes_Atual, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("NaoAtribuirAse_Atual")> _
        Public Property NaoAtribuirAse_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag, never null.
                SetColumnValue(Columns.NaoAtribuirAse_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property NaoAtribuirAse_AtualHasValue() As Boolean
            Get
                ' Null gives False, and a stored False gives True.
                If GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. NaoAtribuirAse_Atual then reads False.
                    SetColumnValue(Columns.NaoAtribuirAse_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.NaoAtribuirAse_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null flag becomes False.
                        SetColumnValue(Columns.NaoAtribuirAse_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' An integer, not a flag. A null value reads as 0.
        ''' </summary>
        <XmlAttribute("EscAbonoFamilia_Atual")> _
        Public Property EscAbonoFamilia_Atual() As Integer
            Get
                ' Read as Integer?, matching the Int32 column, not as a flag.
                If GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Atual) Is Nothing Then
                    Return 0
                Else
                    ' A stored 2 returns 2.
                    Return GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Atual)
                End If
            End Get
            Set(value As Integer)
                ' Any Integer is stored. The setter does not limit the range.
                SetColumnValue(Columns.EscAbonoFamilia_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 0 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property EscAbonoFamilia_AtualHasValue() As Boolean
            Get
                ' Null gives False, and a stored 0 gives True.
                If GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null. EscAbonoFamilia_Atual then reads 0.
                    SetColumnValue(Columns.EscAbonoFamilia_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.EscAbonoFamilia_Atual)
                    If value And Not val.HasValue Then
                        ' Fills a null with 0, the Integer fallback.
                        SetColumnValue(Columns.EscAbonoFamilia_Atual, 0)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MatriculaGalmelioAlunos_Atual")> _
        Public Property MatriculaGalmelioAlunos_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. MatriculaGalmelioAlunos_AtualHasValue reads True afterwards.
                SetColumnValue(Columns.MatriculaGalmelioAlunos_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MatriculaGalmelioAlunos_AtualHasValue() As Boolean
            Get
                ' Null gives False, and either stored value gives True.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as False.
                    SetColumnValue(Columns.MatriculaGalmelioAlunos_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioAlunos_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes False. A stored True stays True.
                        SetColumnValue(Columns.MatriculaGalmelioAlunos_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MatriculaGalmelioProfissional_Atual")> _
        Public Property MatriculaGalmelioProfissional_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores True or False, never null.
                SetColumnValue(Columns.MatriculaGalmelioProfissional_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MatriculaGalmelioProfissional_AtualHasValue() As Boolean
            Get
                ' Tells a null flag from a stored False.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, and the getter reads False.
                    SetColumnValue(Columns.MatriculaGalmelioProfissional_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioProfissional_Atual)
                    If value And Not val.HasValue Then
                        ' Only a null flag is filled with False.
                        SetColumnValue(Columns.MatriculaGalmelioProfissional_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null flag reads as False.
        ''' </summary>
        <XmlAttribute("MatriculaGalmelioEFA_Atual")> _
        Public Property MatriculaGalmelioEFA_Atual() As Boolean
            Get
                ' Boolean? test, with False for null.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Atual) Is Nothing Then
                    Return False
                Else
                    ' Returns the stored True or False.
                    Return GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Atual)
                End If
            End Get
            Set(value As Boolean)
                ' Stores the flag. MatriculaGalmelioEFA_AtualHasValue reads True afterwards.
                SetColumnValue(Columns.MatriculaGalmelioEFA_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores False only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property MatriculaGalmelioEFA_AtualHasValue() As Boolean
            Get
                ' Null gives False, and either stored value gives True.
                If GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears to null, which the getter shows as False.
                    SetColumnValue(Columns.MatriculaGalmelioEFA_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MatriculaGalmelioEFA_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes False. An existing value is kept.
                        SetColumnValue(Columns.MatriculaGalmelioEFA_Atual, False)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' A null date reads as 1 January 1900, the same value HasValue = True stores.
        ''' </summary>
        <XmlAttribute("DataUltimaAlteracao_Atual")> _
        Public Property DataUltimaAlteracao_Atual() As Date
            Get
                ' Tested as Date?, since the Date return type cannot carry a null.
                If GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Atual) Is Nothing Then
                    ' The same fixed fallback date as DataUltimaAlteracao_Inicial, so two null
                    ' dates compare as equal through the properties.
                    Return New Date(1900, 1, 1)
                Else
                    ' A stored date is returned as read, including its time part.
                    Return GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Atual)
                End If
            End Get
            Set(value As Date)
                ' Stores the Date as given. DataUltimaAlteracao_AtualHasValue then reads True.
                SetColumnValue(Columns.DataUltimaAlteracao_Atual, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 1 January 1900 only when the column is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataUltimaAlteracao_AtualHasValue() As Boolean
            Get
                ' The reliable null test here, since the getter's fallback is a valid date.
                If GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Atual) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' After this, the getter returns 1 January 1900 and this property returns
                    ' False.
                    SetColumnValue(Columns.DataUltimaAlteracao_Atual, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Date? = GetColumnValue(Of Date?)(Columns.DataUltimaAlteracao_Atual)
                    If value And Not val.HasValue Then
                        ' A null becomes 1 January 1900. A stored date is kept.
                        SetColumnValue(Columns.DataUltimaAlteracao_Atual, New Date(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; at most 500 characters.
        ''' </summary>
        <XmlAttribute("ObservacoesAlteracao_Atual")> _
        Public Property ObservacoesAlteracao_Atual() As String
            Get
                ' Returns Nothing for a null column, otherwise the stored text.
                Return GetColumnValue(Of String)(Columns.ObservacoesAlteracao_Atual)
            End Get
            Set(value As String)
                ' Nothing clears the column. Any other string is stored as given.
                SetColumnValue(Columns.ObservacoesAlteracao_Atual, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn reads as 1 January 1900. Nothing in this class fills it in
        ''' automatically, so it holds only what a caller sets.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                ' Tested as Date?, since Date itself cannot be null.
                If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                    Return New Date(1900, 1, 1)
                Else
                    ' A stored creation date is returned as read.
                    Return GetColumnValue(Of Date?)(Columns.CreatedOn)
                End If
            End Get
            Set(value As Date)
                ' Stores whatever Date the caller gives. Insert and Update both set it from their
                ' varCreatedOn argument.
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 1 January 1900 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                ' Null gives False, and any stored date gives True.
                If GetColumnValue(Of Date?)(Columns.CreatedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears CreatedOn to null, which the getter shows as 1 January 1900.
                    SetColumnValue(Columns.CreatedOn, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                    If value And Not val.HasValue Then
                        ' A null becomes 1 January 1900. A stored date is kept.
                        SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; at most 250 characters. This is a column value, separate
        ''' from the user name passed to Save.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returns Nothing for a null column, otherwise the stored name.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                ' Stores the string as given, Nothing included.
                SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null ModifiedOn reads as 1 January 1900.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                ' Tested as Date?, with 1 January 1900 for null.
                If GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                    Return New Date(1900, 1, 1)
                Else
                    ' A stored date is returned as read.
                    Return GetColumnValue(Of Date?)(Columns.ModifiedOn)
                End If
            End Get
            Set(value As Date)
                ' Stores the Date as given. ModifiedOnHasValue reads True afterwards.
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property
        ''' <summary>
        ''' False clears to null; True stores 1 January 1900 only when it is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                ' Null gives False, and any stored date gives True.
                If GetColumnValue(Of Date?)(Columns.ModifiedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Clears ModifiedOn to null.
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                    If value And Not val.HasValue Then
                        ' A null becomes 1 January 1900. A stored date is kept.
                        SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; at most 250 characters.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Returns Nothing for a null column, otherwise the stored name.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                ' Stores the string as given, Nothing included.
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property

        ''' <summary>
        ''' A null DeletedOn also reads as 1 January 1900, so test DeletedOnHasValue rather than the
        ''' date. Insert and Update always store a date here, never null.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As Date
            Get
                ' Tested as Date?, with 1 January 1900 for null.
                If GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing Then
                    Return New Date(1900, 1, 1)
                Else
                    ' A stored date is returned as read.
                    Return GetColumnValue(Of Date?)(Columns.DeletedOn)
                End If
            End Get
            Set(value As Date)
                ' Stores the Date as given. DeletedOnHasValue then reads True, whatever the date.
                SetColumnValue(Columns.DeletedOn, Value)
            End Set
        End Property
        ''' <summary>
        ''' False is the only way shown here to put null back into DeletedOn.
        ''' </summary>
        <XmlIgnore()>
        Public Property DeletedOnHasValue() As Boolean
            Get
                ' Null gives False, and any stored date, 1 January 1900 included, gives True.
                If GetColumnValue(Of Date?)(Columns.DeletedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If Not value Then
                    ' Nothing is written, so the column becomes null and the getter falls back to
                    ' 1 January 1900.
                    SetColumnValue(Columns.DeletedOn, Nothing)
                    Exit Property
                End If
                If value Then
                    Dim val As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
                    If value And Not val.HasValue Then
                        ' A null becomes 1 January 1900. A stored date is kept.
                        SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null passes through unchanged; at most 250 characters.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                ' Returns Nothing for a null column, otherwise the stored name.
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(value As String)
                ' Stores the string as given, Nothing included.
                SetColumnValue(Columns.DeletedBy, Value)
            End Set
        End Property

        #End Region

        #Region ".Inserts and Updates"

        ''' <summary>
        ''' Adds one log row from 58 values and saves it at once. The key is not a parameter because
        ''' the database assigns it as an identity. Number, flag and date parameters are
        ''' non-nullable, so those columns are always stored with a value, never null. A 0, False or
        ''' any date passed here is saved as given. String parameters may be Nothing and are stored
        ''' as null.
        ''' </summary>
        Public Shared Sub Insert(varFk_Aluno As Integer, varAnoLectivo As Integer, varTipoLOG As String, varFk_Candidatura As Integer, varFk_Matricula_Inicial As Integer, varFk_Ano_Inicial As Integer, varFk_Turma_Inicial As Integer, varNomeTurma_Inicial As String, varRepetente_Inicial As Boolean, varFk_Escalao_Inicial As Integer, varValorCapitacao_Inicial As Double, varNumeroElementosAgregado_Inicial As Integer, varMudouEscalaoManual_Inicial As Boolean, varFichaIncompleta_Inicial As Boolean, varAlunoNEE_Inicial As Boolean, varEmprestimoLivros_Inicial As Boolean, varSemLivros_Inicial As Boolean, varInstitucionalizado_Inicial As Boolean, varRsi_Inicial As Boolean, varTemIrmaos_Inicial As Boolean, varObservacoes_Inicial As String, varNaoAtribuirAse_Inicial As Boolean, varEscAbonoFamilia_Inicial As Integer, varMatriculaGalmelioAlunos_Inicial As Boolean, varMatriculaGalmelioProfissional_Inicial As Boolean, varMatriculaGalmelioEFA_Inicial As Boolean, varDataUltimaAlteracao_Inicial As Date, varObservacoesAlteracao_Inicial As String, varFk_Matricula_Atual As Integer, varFk_Ano_Atual As Integer, varFk_Turma_Atual As Integer, varNomeTurma_Atual As String, varRepetente_Atual As Boolean, varFk_Escalao_Atual As Integer, varValorCapitacao_Atual As Double, varNumeroElementosAgregado_Atual As Integer, varMudouEscalaoManual_Atual As Boolean, varFichaIncompleta_Atual As Boolean, varAlunoNEE_Atual As Boolean, varEmprestimoLivros_Atual As Boolean, varSemLivros_Atual As Boolean, varInstitucionalizado_Atual As Boolean, varRsi_Atual As Boolean, varTemIrmaos_Atual As Boolean, varObservacoes_Atual As String, varNaoAtribuirAse_Atual As Boolean, varEscAbonoFamilia_Atual As Integer, varMatriculaGalmelioAlunos_Atual As Boolean, varMatriculaGalmelioProfissional_Atual As Boolean, varMatriculaGalmelioEFA_Atual As Boolean, varDataUltimaAlteracao_Atual As Date, varObservacoesAlteracao_Atual As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
            ' The parameterless constructor applies column defaults and marks the object new, so
            ' Save inserts.
            Dim item As New CandidaturasLog()

            ' Each assignment goes through the property setter, so every number, flag and date
            ' below is stored as a value. Any default the constructor set is overwritten column by
            ' column.
            item.Fk_Aluno = varFk_Aluno

            item.AnoLectivo = varAnoLectivo

            ' A Nothing argument is stored as null here. Through Insert, only the string columns
            ' can end up null.
            item.TipoLOG = varTipoLOG

            item.Fk_Candidatura = varFk_Candidatura

            ' The _Inicial values start here, assigned in the same order as the schema's _Inicial
            ' block.
            item.Fk_Matricula_Inicial = varFk_Matricula_Inicial

            item.Fk_Ano_Inicial = varFk_Ano_Inicial

            item.Fk_Turma_Inicial = varFk_Turma_Inicial

            ' String parameter, so a Nothing passed here leaves NomeTurma_Inicial null after the
            ' save.
            item.NomeTurma_Inicial = varNomeTurma_Inicial

            item.Repetente_Inicial = varRepetente_Inicial

            item.Fk_Escalao_Inicial = varFk_Escalao_Inicial

            ' A Double argument such as 12.5 is stored as given. A 0.0 is stored as zero, not as
            ' null.
            item.ValorCapitacao_Inicial = varValorCapitacao_Inicial

            item.NumeroElementosAgregado_Inicial = varNumeroElementosAgregado_Inicial

            item.MudouEscalaoManual_Inicial = varMudouEscalaoManual_Inicial

            item.FichaIncompleta_Inicial = varFichaIncompleta_Inicial

            item.AlunoNEE_Inicial = varAlunoNEE_Inicial

            item.EmprestimoLivros_Inicial = varEmprestimoLivros_Inicial

            item.SemLivros_Inicial = varSemLivros_Inicial

            item.Institucionalizado_Inicial = varInstitucionalizado_Inicial

            ' Sets the column named "RSI_Inicial" through the Columns lookup in the property.
            item.Rsi_Inicial = varRsi_Inicial

            item.TemIrmaos_Inicial = varTemIrmaos_Inicial

            item.Observacoes_Inicial = varObservacoes_Inicial

            item.NaoAtribuirAse_Inicial = varNaoAtribuirAse_Inicial

            item.EscAbonoFamilia_Inicial = varEscAbonoFamilia_Inicial

            item.MatriculaGalmelioAlunos_Inicial = varMatriculaGalmelioAlunos_Inicial

            item.MatriculaGalmelioProfissional_Inicial = varMatriculaGalmelioProfissional_Inicial

            item.MatriculaGalmelioEFA_Inicial = varMatriculaGalmelioEFA_Inicial

            ' Passing 1 January 1900 stores that date. Read back through the property it looks the
            ' same as a null, and only DataUltimaAlteracao_InicialHasValue, which reads True,
            ' tells them apart.
            item.DataUltimaAlteracao_Inicial = varDataUltimaAlteracao_Inicial

            item.ObservacoesAlteracao_Inicial = varObservacoesAlteracao_Inicial

            ' The _Atual values start here. Each one pairs with the _Inicial value 24 schema slots
            ' earlier.
            item.Fk_Matricula_Atual = varFk_Matricula_Atual

            item.Fk_Ano_Atual = varFk_Ano_Atual

            item.Fk_Turma_Atual = varFk_Turma_Atual

            item.NomeTurma_Atual = varNomeTurma_Atual

            item.Repetente_Atual = varRepetente_Atual

            item.Fk_Escalao_Atual = varFk_Escalao_Atual

            item.ValorCapitacao_Atual = varValorCapitacao_Atual

            item.NumeroElementosAgregado_Atual = varNumeroElementosAgregado_Atual

            item.MudouEscalaoManual_Atual = varMudouEscalaoManual_Atual

            item.FichaIncompleta_Atual = varFichaIncompleta_Atual

            item.AlunoNEE_Atual = varAlunoNEE_Atual

            item.EmprestimoLivros_Atual = varEmprestimoLivros_Atual

            item.SemLivros_Atual = varSemLivros_Atual

            item.Institucionalizado_Atual = varInstitucionalizado_Atual

            item.Rsi_Atual = varRsi_Atual

            item.TemIrmaos_Atual = varTemIrmaos_Atual

            item.Observacoes_Atual = varObservacoes_Atual

            item.NaoAtribuirAse_Atual = varNaoAtribuirAse_Atual

            item.EscAbonoFamilia_Atual = varEscAbonoFamilia_Atual

            item.MatriculaGalmelioAlunos_Atual = varMatriculaGalmelioAlunos_Atual

            item.MatriculaGalmelioProfissional_Atual = varMatriculaGalmelioProfissional_Atual

            item.MatriculaGalmelioEFA_Atual = varMatriculaGalmelioEFA_Atual

            ' Same rule as for the _Inicial date: whatever Date is passed is stored.
            item.DataUltimaAlteracao_Atual = varDataUltimaAlteracao_Atual

            item.ObservacoesAlteracao_Atual = varObservacoesAlteracao_Atual

            ' CreatedOn comes only from the caller. This method does not put in the current time.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' A caller that wants no deletion date still has to pass some Date, and that date is
            ' what DeletedOn returns afterwards.
            item.DeletedOn = varDeletedOn

            ' The last assignment. All 58 non-key columns have now been set from the arguments.
            item.DeletedBy = varDeletedBy

            ' Inside an ASP.NET request, Save is given the request user's name. Otherwise, for
            ' example in a service or console caller, it is given the thread principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites all 58 non-key columns of the row whose key is varPk_CandidaturasLog, without
        ''' reading that row first. No column keeps its stored value. CreatedOn, CreatedBy and the
        ''' other audit fields are replaced by whatever the caller passes. Every number, flag and
        ''' date parameter is non-nullable, so none of those columns can be set back to null through
        ''' this method.
        ''' </summary>
        Public Shared Sub Update(varPk_CandidaturasLog As Integer, varFk_Aluno As Integer, varAnoLectivo As Integer, varTipoLOG As String, varFk_Candidatura As Integer, varFk_Matricula_Inicial As Integer, varFk_Ano_Inicial As Integer, varFk_Turma_Inicial As Integer, varNomeTurma_Inicial As String, varRepetente_Inicial As Boolean, varFk_Escalao_Inicial As Integer, varValorCapitacao_Inicial As Double, varNumeroElementosAgregado_Inicial As Integer, varMudouEscalaoManual_Inicial As Boolean, varFichaIncompleta_Inicial As Boolean, varAlunoNEE_Inicial As Boolean, varEmprestimoLivros_Inicial As Boolean, varSemLivros_Inicial As Boolean, varInstitucionalizado_Inicial As Boolean, varRsi_Inicial As Boolean, varTemIrmaos_Inicial As Boolean, varObservacoes_Inicial As String, varNaoAtribuirAse_Inicial As Boolean, varEscAbonoFamilia_Inicial As Integer, varMatriculaGalmelioAlunos_Inicial As Boolean, varMatriculaGalmelioProfissional_Inicial As Boolean, varMatriculaGalmelioEFA_Inicial As Boolean, varDataUltimaAlteracao_Inicial As Date, varObservacoesAlteracao_Inicial As String, varFk_Matricula_Atual As Integer, varFk_Ano_Atual As Integer, varFk_Turma_Atual As Integer, varNomeTurma_Atual As String, varRepetente_Atual As Boolean, varFk_Escalao_Atual As Integer, varValorCapitacao_Atual As Double, varNumeroElementosAgregado_Atual As Integer, varMudouEscalaoManual_Atual As Boolean, varFichaIncompleta_Atual As Boolean, varAlunoNEE_Atual As Boolean, varEmprestimoLivros_Atual As Boolean, varSemLivros_Atual As Boolean, varInstitucionalizado_Atual As Boolean, varRsi_Atual As Boolean, varTemIrmaos_Atual As Boolean, varObservacoes_Atual As String, varNaoAtribuirAse_Atual As Boolean, varEscAbonoFamilia_Atual As Integer, varMatriculaGalmelioAlunos_Atual As Boolean, varMatriculaGalmelioProfissional_Atual As Boolean, varMatriculaGalmelioEFA_Atual As Boolean, varDataUltimaAlteracao_Atual As Date, varObservacoesAlteracao_Atual As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
            ' A fresh object that is never loaded from the database. Its state comes only from the
            ' assignments below.
            Dim item As New CandidaturasLog()

            ' Selects the row the save will target. If no row has this key, nothing here detects
            ' it.
            item.Pk_CandidaturasLog = varPk_CandidaturasLog

            ' Every non-key column is assigned below, so the defaults that New() set never reach
            ' the database on this path.
            item.Fk_Aluno = varFk_Aluno

            item.AnoLectivo = varAnoLectivo

            ' As in Insert, a Nothing string stores null, while number, flag and date arguments
            ' always store a value.
            item.TipoLOG = varTipoLOG

            item.Fk_Candidatura = varFk_Candidatura

            item.Fk_Matricula_Inicial = varFk_Matricula_Inicial

            item.Fk_Ano_Inicial = varFk_Ano_Inicial

            item.Fk_Turma_Inicial = varFk_Turma_Inicial

            item.NomeTurma_Inicial = varNomeTurma_Inicial

            item.Repetente_Inicial = varRepetente_Inicial

            item.Fk_Escalao_Inicial = varFk_Escalao_Inicial

            item.ValorCapitacao_Inicial = varValorCapitacao_Inicial

            item.NumeroElementosAgregado_Inicial = varNumeroElementosAgregado_Inicial

            item.MudouEscalaoManual_Inicial = varMudouEscalaoManual_Inicial

            item.FichaIncompleta_Inicial = varFichaIncompleta_Inicial

            item.AlunoNEE_Inicial = varAlunoNEE_Inicial

            item.EmprestimoLivros_Inicial = varEmprestimoLivros_Inicial

            item.SemLivros_Inicial = varSemLivros_Inicial

            item.Institucionalizado_Inicial = varInstitucionalizado_Inicial

            item.Rsi_Inicial = varRsi_Inicial

            item.TemIrmaos_Inicial = varTemIrmaos_Inicial

            item.Observacoes_Inicial = varObservacoes_Inicial

            item.NaoAtribuirAse_Inicial = varNaoAtribuirAse_Inicial

            item.EscAbonoFamilia_Inicial = varEscAbonoFamilia_Inicial

            item.MatriculaGalmelioAlunos_Inicial = varMatriculaGalmelioAlunos_Inicial

            item.MatriculaGalmelioProfissional_Inicial = varMatriculaGalmelioProfissional_Inicial

            item.MatriculaGalmelioEFA_Inicial = varMatriculaGalmelioEFA_Inicial

            item.DataUltimaAlteracao_Inicial = varDataUltimaAlteracao_Inicial

            item.ObservacoesAlteracao_Inicial = varObservacoesAlteracao_Inicial

            ' The _Atual values, in the same order as in Insert.
            item.Fk_Matricula_Atual = varFk_Matricula_Atual

            item.Fk_Ano_Atual = varFk_Ano_Atual

            item.Fk_Turma_Atual = varFk_Turma_Atual

            item.NomeTurma_Atual = varNomeTurma_Atual

            item.Repetente_Atual = varRepetente_Atual

            item.Fk_Escalao_Atual = varFk_Escalao_Atual

            item.ValorCapitacao_Atual = varValorCapitacao_Atual

            item.NumeroElementosAgregado_Atual = varNumeroElementosAgregado_Atual

            item.MudouEscalaoManual_Atual = varMudouEscalaoManual_Atual

            item.FichaIncompleta_Atual = varFichaIncompleta_Atual

            item.AlunoNEE_Atual = varAlunoNEE_Atual

            item.EmprestimoLivros_Atual = varEmprestimoLivros_Atual

            item.SemLivros_Atual = varSemLivros_Atual

            item.Institucionalizado_Atual = varInstitucionalizado_Atual

            item.Rsi_Atual = varRsi_Atual

            item.TemIrmaos_Atual = varTemIrmaos_Atual

            item.Observacoes_Atual = varObservacoes_Atual

            item.NaoAtribuirAse_Atual = varNaoAtribuirAse_Atual

            item.EscAbonoFamilia_Atual = varEscAbonoFamilia_Atual

            item.MatriculaGalmelioAlunos_Atual = varMatriculaGalmelioAlunos_Atual

            item.MatriculaGalmelioProfissional_Atual = varMatriculaGalmelioProfissional_Atual

            item.MatriculaGalmelioEFA_Atual = varMatriculaGalmelioEFA_Atual

            item.DataUltimaAlteracao_Atual = varDataUltimaAlteracao_Atual

            item.ObservacoesAlteracao_Atual = varObservacoesAlteracao_Atual

            ' CreatedOn is overwritten with the argument, so a caller that wants to keep the
            ' original creation date must pass the stored value back in.
            item.CreatedOn = varCreatedOn

            ' The same holds for CreatedBy: whatever string is passed, Nothing included, replaces
            ' the stored one.
            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Passing 1 January 1900 stores that date, which DeletedOn reads the same as a null,
            ' while DeletedOnHasValue would still read True.
            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' New() marked the object as new. Clearing the flag makes Save write an update keyed
            ' on Pk_CandidaturasLog instead of inserting a second row.
            item.IsNew = False

            ' Same user-name choice as in Insert. Save records the name of the current request's
            ' user, or of the thread principal outside a web request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region ".Columns"


        ''' <summary>
        ''' Every ...Column accessor reads Schema.Columns by position, not by name. Position is the
        ''' order of the Columns.Add calls in GetTableSchema. Slot 0 is PK_CandidaturasLog and slot
        ''' 58 is DeletedBy, so the table has 59 columns. Adding, removing or moving a column there
        ''' shifts every later slot, and these accessors must be renumbered to match.
        ''' </summary>
        Public Shared ReadOnly Property Pk_CandidaturasLogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Aluno, the column behind the Fk_Aluno property.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                ' Index 2 is AnoLectivo.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TipoLOGColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is TipoLOG, the first text column.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is FK_Candidatura, the last column before the _Inicial block.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Matricula_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is FK_Matricula_Inicial. Its _Atual partner is index 29.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Ano_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is FK_Ano_Inicial, partner of index 30.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Turma_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is FK_Turma_Inicial, partner of index 31.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property NomeTurma_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is NomeTurma_Inicial, partner of index 32.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property Repetente_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is Repetente_Inicial, partner of index 33.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Escalao_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is FK_Escalao_Inicial, partner of index 34.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ValorCapitacao_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is ValorCapitacao_Inicial, the Double column, partner of index 35.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroElementosAgregado_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is NumeroElementosAgregado_Inicial, partner of index 36.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property MudouEscalaoManual_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is MudouEscalaoManual_Inicial, partner of index 37.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property FichaIncompleta_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is FichaIncompleta_Inicial, partner of index 38.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property AlunoNEE_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is AlunoNEE_Inicial, partner of index 39.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property EmprestimoLivros_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 16 is EmprestimoLivros_Inicial, partner of index 40.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property SemLivros_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is SemLivros_Inicial, partner of index 41.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property Institucionalizado_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is Institucionalizado_Inicial, partner of index 42.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property Rsi_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 19 is the column named "RSI_Inicial", partner of index 43.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property TemIrmaos_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 20 is TemIrmaos_Inicial, partner of index 44.
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property Observacoes_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 21 is Observacoes_Inicial, the unbounded text column, partner of index 45.
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property NaoAtribuirAse_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 22 is NaoAtribuirAse_Inicial, partner of index 46.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property EscAbonoFamilia_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 23 is EscAbonoFamilia_Inicial, the Int32 among the flags, partner of index
                ' 47.
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property MatriculaGalmelioAlunos_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 24 is MatriculaGalmelioAlunos_Inicial, partner of index 48.
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property MatriculaGalmelioProfissional_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 25 is MatriculaGalmelioProfissional_Inicial, partner of index 49.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property MatriculaGalmelioEFA_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 26 is MatriculaGalmelioEFA_Inicial, partner of index 50.
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property DataUltimaAlteracao_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 27 is DataUltimaAlteracao_Inicial, partner of index 51.
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property ObservacoesAlteracao_InicialColumn() As TableSchema.TableColumn
            Get
                ' Index 28 is ObservacoesAlteracao_Inicial, the last column of the _Inicial block.
                Return Schema.Columns(28)
            End Get
        End Property

        ''' <summary>
        ''' Slot 29 starts the _Atual accessors. Each one is its _Inicial counterpart plus 24, for
        ''' example Fk_Escalao_Inicial 10 and Fk_Escalao_Atual 34.
        ''' </summary>
        Public Shared ReadOnly Property Fk_Matricula_AtualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Ano_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 30 is FK_Ano_Atual, that is 6 plus 24.
                Return Schema.Columns(30)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Turma_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 31 is FK_Turma_Atual, that is 7 plus 24.
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property NomeTurma_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 32 is NomeTurma_Atual, that is 8 plus 24.
                Return Schema.Columns(32)
            End Get
        End Property

        Public Shared ReadOnly Property Repetente_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 33 is Repetente_Atual, that is 9 plus 24.
                Return Schema.Columns(33)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Escalao_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 34 is FK_Escalao_Atual.
                Return Schema.Columns(34)
            End Get
        End Property

        Public Shared ReadOnly Property ValorCapitacao_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 35 is ValorCapitacao_Atual, that is 11 plus 24.
                Return Schema.Columns(35)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroElementosAgregado_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 36 is NumeroElementosAgregado_Atual, that is 12 plus 24.
                Return Schema.Columns(36)
            End Get
        End Property

        Public Shared ReadOnly Property MudouEscalaoManual_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 37 is MudouEscalaoManual_Atual, that is 13 plus 24.
                Return Schema.Columns(37)
            End Get
        End Property

        Public Shared ReadOnly Property FichaIncompleta_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 38 is FichaIncompleta_Atual, that is 14 plus 24.
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property AlunoNEE_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 39 is AlunoNEE_Atual, that is 15 plus 24.
                Return Schema.Columns(39)
            End Get
        End Property

        Public Shared ReadOnly Property EmprestimoLivros_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 40 is EmprestimoLivros_Atual, that is 16 plus 24.
                Return Schema.Columns(40)
            End Get
        End Property

        Public Shared ReadOnly Property SemLivros_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 41 is SemLivros_Atual, that is 17 plus 24.
                Return Schema.Columns(41)
            End Get
        End Property

        Public Shared ReadOnly Property Institucionalizado_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 42 is Institucionalizado_Atual, that is 18 plus 24.
                Return Schema.Columns(42)
            End Get
        End Property

        Public Shared ReadOnly Property Rsi_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 43 is the column named "RSI_Atual", that is 19 plus 24.
                Return Schema.Columns(43)
            End Get
        End Property

        Public Shared ReadOnly Property TemIrmaos_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 44 is TemIrmaos_Atual, that is 20 plus 24.
                Return Schema.Columns(44)
            End Get
        End Property

        Public Shared ReadOnly Property Observacoes_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 45 is Observacoes_Atual, that is 21 plus 24.
                Return Schema.Columns(45)
            End Get
        End Property

        Public Shared ReadOnly Property NaoAtribuirAse_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 46 is NaoAtribuirAse_Atual, that is 22 plus 24.
                Return Schema.Columns(46)
            End Get
        End Property

        Public Shared ReadOnly Property EscAbonoFamilia_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 47 is EscAbonoFamilia_Atual, that is 23 plus 24.
                Return Schema.Columns(47)
            End Get
        End Property

        Public Shared ReadOnly Property MatriculaGalmelioAlunos_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 48 is MatriculaGalmelioAlunos_Atual, that is 24 plus 24.
                Return Schema.Columns(48)
            End Get
        End Property

        Public Shared ReadOnly Property MatriculaGalmelioProfissional_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 49 is MatriculaGalmelioProfissional_Atual, that is 25 plus 24.
                Return Schema.Columns(49)
            End Get
        End Property

        Public Shared ReadOnly Property MatriculaGalmelioEFA_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 50 is MatriculaGalmelioEFA_Atual, that is 26 plus 24.
                Return Schema.Columns(50)
            End Get
        End Property

        Public Shared ReadOnly Property DataUltimaAlteracao_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 51 is DataUltimaAlteracao_Atual, that is 27 plus 24.
                Return Schema.Columns(51)
            End Get
        End Property

        Public Shared ReadOnly Property ObservacoesAlteracao_AtualColumn() As TableSchema.TableColumn
            Get
                ' Index 52 is ObservacoesAlteracao_Atual, the last column of the _Atual block.
                Return Schema.Columns(52)
            End Get
        End Property

        ''' <summary>
        ''' Slots 53 to 58 are the six audit columns, in the order created, modified, deleted, each
        ''' date then user.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 53 is CreatedOn, the first column after the _Atual block.
                Return Schema.Columns(53)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 54 is CreatedBy.
                Return Schema.Columns(54)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 55 is ModifiedOn.
                Return Schema.Columns(55)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 56 is ModifiedBy.
                Return Schema.Columns(56)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 57 is DeletedOn.
                Return Schema.Columns(57)
            End Get
        End Property

        ''' <summary>
        ''' The highest slot. A column added after DeletedBy would take slot 59.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(58)
            End Get
        End Property

        #End Region

        #Region "Columns Struct"
        ''' <summary>
        ''' Database column names, used as keys by every GetColumnValue and SetColumnValue call.
        ''' Each value must equal the ColumnName given in GetTableSchema, not the property name.
        ''' Most differ only in case, for example Fk_Aluno -&gt; "FK_Aluno" and Rsi_Inicial -&gt;
        ''' "RSI_Inicial". Pass these values, not property names, to the (columnName, columnValue)
        ''' constructor.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member. This field meets
            ''' that rule. The structure is otherwise used only through its Shared fields.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The same string as the key's ColumnName in GetTableSchema, with PK_ in upper case
            ''' unlike the field name.
            ''' </summary>
            Public Shared Pk_CandidaturasLog As String = "PK_CandidaturasLog"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            ''' <summary>
            ''' Identical to the property name, with no change of case.
            ''' </summary>
            Public Shared AnoLectivo As String = "AnoLectivo"
            ''' <summary>
            ''' Keeps the mixed case of "TipoLOG" exactly as in the schema.
            ''' </summary>
            Public Shared TipoLOG As String = "TipoLOG"
            ''' <summary>
            ''' Upper-case FK_, as in the schema.
            ''' </summary>
            Public Shared Fk_Candidatura As String = "FK_Candidatura"
            ''' <summary>
            ''' Upper-case FK_. The _Atual form is Fk_Matricula_Atual below.
            ''' </summary>
            Public Shared Fk_Matricula_Inicial As String = "FK_Matricula_Inicial"
            ''' <summary>
            ''' Upper-case FK_, as in the schema.
            ''' </summary>
            Public Shared Fk_Ano_Inicial As String = "FK_Ano_Inicial"
            ''' <summary>
            ''' Upper-case FK_, as in the schema.
            ''' </summary>
            Public Shared Fk_Turma_Inicial As String = "FK_Turma_Inicial"
            ''' <summary>
            ''' Same spelling as the property name.
            ''' </summary>
            Public Shared NomeTurma_Inicial As String = "NomeTurma_Inicial"
            Public Shared Repetente_Inicial As String = "Repetente_Inicial"
            ''' <summary>
            ''' Upper-case FK_, as in the schema.
            ''' </summary>
            Public Shared Fk_Escalao_Inicial As String = "FK_Escalao_Inicial"
            Public Shared ValorCapitacao_Inicial As String = "ValorCapitacao_Inicial"
            ''' <summary>
            ''' Same spelling as the property name.
            ''' </summary>
            Public Shared NumeroElementosAgregado_Inicial As String = "NumeroElementosAgregado_Inicial"
            Public Shared MudouEscalaoManual_Inicial As String = "MudouEscalaoManual_Inicial"
            Public Shared FichaIncompleta_Inicial As String = "FichaIncompleta_Inicial"
            Public Shared AlunoNEE_Inicial As String = "AlunoNEE_Inicial"
            Public Shared EmprestimoLivros_Inicial As String = "EmprestimoLivros_Inicial"
            Public Shared SemLivros_Inicial As String = "SemLivros_Inicial"
            Public Shared Institucionalizado_Inicial As String = "Institucionalizado_Inicial"
            ''' <summary>
            ''' Upper-case RSI, unlike the property name Rsi_Inicial.
            ''' </summary>
            Public Shared Rsi_Inicial As String = "RSI_Inicial"
            Public Shared TemIrmaos_Inicial As String = "TemIrmaos_Inicial"
            Public Shared Observacoes_Inicial As String = "Observacoes_Inicial"
            Public Shared NaoAtribuirAse_Inicial As String = "NaoAtribuirAse_Inicial"
            ''' <summary>
            ''' Same spelling as the property name, for this Int32 column.
            ''' </summary>
            Public Shared EscAbonoFamilia_Inicial As String = "EscAbonoFamilia_Inicial"
            Public Shared MatriculaGalmelioAlunos_Inicial As String = "MatriculaGalmelioAlunos_Inicial"
            Public Shared MatriculaGalmelioProfissional_Inicial As String = "MatriculaGalmelioProfissional_Inicial"
            Public Shared MatriculaGalmelioEFA_Inicial As String = "MatriculaGalmelioEFA_Inicial"
            ''' <summary>
            ''' Same spelling as the property name, for the nullable date column.
            ''' </summary>
            Public Shared DataUltimaAlteracao_Inicial As String = "DataUltimaAlteracao_Inicial"
            Public Shared ObservacoesAlteracao_Inicial As String = "ObservacoesAlteracao_Inicial"
            ''' <summary>
            ''' Upper-case FK_. This is the first field of the _Atual group.
            ''' </summary>
            Public Shared Fk_Matricula_Atual As String = "FK_Matricula_Atual"
            ''' <summary>
            ''' Upper-case FK_, as in the schema.
            ''' </summary>
            Public Shared Fk_Ano_Atual As String = "FK_Ano_Atual"
            ''' <summary>
            ''' Upper-case FK_, as in the schema.
            ''' </summary>
            Public Shared Fk_Turma_Atual As String = "FK_Turma_Atual"
            Public Shared NomeTurma_Atual As String = "NomeTurma_Atual"
            Public Shared Repetente_Atual As String = "Repetente_Atual"
            ''' <summary>
            ''' Upper-case FK_, as in the schema.
            ''' </summary>
            Public Shared Fk_Escalao_Atual As String = "FK_Escalao_Atual"
            Public Shared ValorCapitacao_Atual As String = "ValorCapitacao_Atual"
            Public Shared NumeroElementosAgregado_Atual As String = "NumeroElementosAgregado_Atual"
            Public Shared MudouEscalaoManual_Atual As String = "MudouEscalaoManual_Atual"
            Public Shared FichaIncompleta_Atual As String = "FichaIncompleta_Atual"
            Public Shared AlunoNEE_Atual As String = "AlunoNEE_Atual"
            Public Shared EmprestimoLivros_Atual As String = "EmprestimoLivros_Atual"
            Public Shared SemLivros_Atual As String = "SemLivros_Atual"
            Public Shared Institucionalizado_Atual As String = "Institucionalizado_Atual"
            ''' <summary>
            ''' Upper-case RSI, unlike the property name Rsi_Atual.
            ''' </summary>
            Public Shared Rsi_Atual As String = "RSI_Atual"
            Public Shared TemIrmaos_Atual As String = "TemIrmaos_Atual"
            Public Shared Observacoes_Atual As String = "Observacoes_Atual"
            Public Shared NaoAtribuirAse_Atual As String = "NaoAtribuirAse_Atual"
            ''' <summary>
            ''' Same spelling as the property name, for this Int32 column.
            ''' </summary>
            Public Shared EscAbonoFamilia_Atual As String = "EscAbonoFamilia_Atual"
            Public Shared MatriculaGalmelioAlunos_Atual As String = "MatriculaGalmelioAlunos_Atual"
            Public Shared MatriculaGalmelioProfissional_Atual As String = "MatriculaGalmelioProfissional_Atual"
            Public Shared MatriculaGalmelioEFA_Atual As String = "MatriculaGalmelioEFA_Atual"
            ''' <summary>
            ''' Same spelling as the property name, for the nullable date column.
            ''' </summary>
            Public Shared DataUltimaAlteracao_Atual As String = "DataUltimaAlteracao_Atual"
            Public Shared ObservacoesAlteracao_Atual As String = "ObservacoesAlteracao_Atual"
            ''' <summary>
            ''' The audit column names are used unchanged: CreatedOn, CreatedBy, ModifiedOn,
            ''' ModifiedBy, DeletedOn and DeletedBy.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            ''' <summary>
            ''' The last name, matching the ColumnName of the final Add in GetTableSchema.
            ''' </summary>
            Public Shared DeletedBy As String = "DeletedBy"

        End Structure
        #End Region
    End Class
End Namespace
