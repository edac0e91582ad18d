Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    
    '''<summary>
    '''Tabela do Gallerex com Candidaturas dos alunos por ano letivo.
    '''</summary>
    <Serializable> _
    Public Class Candidatura
        Inherits SubSonic.ActiveRecord(Of Candidatura)
        
#Region " CONSTRUCTORS "
        
        ''' <summary>
        ''' Creates a blank record. The schema is prepared first, then column defaults are applied,
        ''' then the record is marked new so Save inserts it.
        ''' </summary>
        Public Sub New()
            ' Insert and Update both start from this constructor, so whatever SetDefaults puts
            ' into a column here is the starting state. Their property assignments then overwrite
            ' it column by column, except PK_Candidatura in Insert, which is left as the defaults
            ' make it.
            SetSQLProps
            InitSetDefaults
            ' MarkNew comes last, so the record is flagged new whatever the two earlier steps did.
            ' Update depends on this: the flag is the one piece of state it must reverse, by
            ' setting IsNew to false, before it calls Save.
            MarkNew
        End Sub
        
        ''' <summary>
        ''' With useDatabaseDefaults False, no defaults are applied at all, unlike New(). With True,
        ''' ForceDefaults runs in place of SetDefaults. In both cases the record is marked new, so
        ''' Save inserts it.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The column list is still built first on this path, because ForceDefaults, like
            ' SetDefaults, works per column and needs that list to exist.
            SetSQLProps
            ' This branch is the only difference from New(). The caller chooses between
            ' ForceDefaults and no defaults at all, and InitSetDefaults is never reached from this
            ' constructor.
            If useDatabaseDefaults Then
                ForceDefaults
            End If
            ' MarkNew runs on both branches, so the Boolean argument changes only the starting
            ' column values. It never changes whether the record counts as new.
            MarkNew
        End Sub
        
        ''' <summary>
        ''' Defaults must be applied only after SetSQLProps has built the schema, because they are
        ''' set per column.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' New(), New(keyID) and New(columnName, columnValue) reach SetDefaults only through
            ' this private wrapper, while New(Boolean) bypasses it. A change made here therefore
            ' affects three of the four constructors.
            SetDefaults
        End Sub
        
        ''' <summary>
        ''' Loads the row whose PK_Candidatura equals keyID. Defaults are applied first and are then
        ''' replaced by the loaded values.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' Unlike New() and New(Boolean), this path never calls MarkNew, so whether the record
            ' counts as new after construction is left entirely to LoadByKey.
            SetSQLProps
            InitSetDefaults
            ' keyID is typed Object, so the compiler accepts any argument. The key column it is
            ' matched against is declared Int32 in GetTableSchema, so an Integer such as 42 is the
            ' expected kind of value.
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' columnName must be a database column name, such as a field of Columns, and not a
        ''' property name. For example, Columns.Pk_Candidatura gives "PK_Candidatura". Defaults are
        ''' applied before the load.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' As in New(keyID), MarkNew is not called, so the outcome of the load decides the
            ' record's state.
            SetSQLProps
            InitSetDefaults
            ' columnValue should suit the DbType declared for that column in GetTableSchema: an
            ' Integer for Columns.Fk_Aluno, a Boolean for Columns.Repetente, a String for
            ' Columns.NomeTurma. This instance can hold only one row, so even when several rows
            ' share the value, for example the same FK_Aluno, the result is a single record.
            LoadByParam(columnName,columnValue)
        End Sub
        
#End Region
        
#Region " SCHEMA DEFINITION "
        
        ''' <summary>
        ''' Every constructor calls this first, because applying defaults and loading a row both
        ''' read the column list it prepares.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' The method is Protected Shared, so code in a derived class can have the column list
            ' built without creating an instance. The three constructors that load or default a
            ' record and the Schema getter all funnel through here.
            GetTableSchema
        End Sub
        
        '''<summary>
        '''Retorna uma definição de Tabela Tipado para a tabela S_Candidaturas
        '''</summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The definition is built on first use, so shared members such as CreateQuery and
                ' the typed column accessors work before any instance exists.
                If (BaseSchema Is Nothing) Then
                    ' The getter goes through SetSQLProps rather than calling GetTableSchema
                    ' directly, so it and the constructors share one entry point for building the
                    ' schema.
                    SetSQLProps
                End If
                ' The same shared object is returned on every call, so a change made to a column
                ' through Schema.Columns is seen by every instance and by every Query built
                ' afterwards.
                Return BaseSchema
            End Get
        End Property
        
        ''' <summary>
        ''' Builds the column list for S_Candidaturas once per application domain.
        ''' IsSchemaInitialized guards the work, so later calls reuse BaseSchema. The order of the
        ''' Add calls below fixes the positions that the Typed Columns region reads by number.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' When the guard is already satisfied, nothing below runs, including the registration
            ' with the provider at the end. A second call therefore cannot add a duplicate set of
            ' 32 columns.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("S_Candidaturas", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The collection starts empty, and each Add below appends one column. After the
                ' last Add it holds positions 0 to 31 in exactly this order.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                ' SchemaName places S_Candidaturas in the dbo schema of the provider's database,
                ' so a table of the same name in another schema is not the one used.
                schemaTable.SchemaName = "dbo"
                'columns
                
                Dim colvarPk_Candidatura As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' PK_Candidatura is the only non-nullable column and is auto-incremented. The
                ' database assigns it on insert, which is why Insert never sets it.
                colvarPk_Candidatura.ColumnName = "PK_Candidatura"
                ' Int32 caps the key at Integer.MaxValue, 2,147,483,647, which matches the Integer
                ' type of the Pk_Candidatura property.
                colvarPk_Candidatura.DataType = DbType.Int32
                ' MaxLength is 0 for every fixed-size type here, namely Int32, Boolean, Double and
                ' DateTime. Only the AnsiString columns carry a real length.
                colvarPk_Candidatura.MaxLength = 0
                colvarPk_Candidatura.AutoIncrement = true
                colvarPk_Candidatura.IsNullable = false
                colvarPk_Candidatura.IsPrimaryKey = true
                colvarPk_Candidatura.IsForeignKey = false
                ' IsReadOnly is false even though the database assigns the key. Update relies on
                ' this to set Pk_Candidatura through its property and so pick the row it writes.
                colvarPk_Candidatura.IsReadOnly = false
                schemaTable.Columns.Add(colvarPk_Candidatura)
                
                ' FK_Escola opens a run of five nullable Int32 columns, FK_Escola, FK_Aluno,
                ' FK_Matricula, FK_Ano and FK_Turma. They take positions 1 to 5.
                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = false
                ' IsNullable true is what allows Fk_EscolaHasValue to clear this column to NULL.
                ' The Integer property alone has no way to express a missing value.
                colvarFk_Escola.IsNullable = true
                colvarFk_Escola.IsPrimaryKey = false
                ' FK_Escola is declared with IsForeignKey false, like every other FK_ column here.
                ' This schema therefore declares no relation to another table despite the names.
                colvarFk_Escola.IsForeignKey = false
                colvarFk_Escola.IsReadOnly = false
                schemaTable.Columns.Add(colvarFk_Escola)
                
                ' FK_Aluno, position 2, has the same shape as FK_Escola: a nullable Int32 with no
                ' declared foreign key.
                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = false
                colvarFk_Aluno.IsNullable = true
                colvarFk_Aluno.IsPrimaryKey = false
                colvarFk_Aluno.IsForeignKey = false
                colvarFk_Aluno.IsReadOnly = false
                schemaTable.Columns.Add(colvarFk_Aluno)
                
                ' FK_Matricula takes position 3, so Fk_MatriculaColumn reads index 3.
                Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Matricula.ColumnName = "FK_Matricula"
                colvarFk_Matricula.DataType = DbType.Int32
                colvarFk_Matricula.MaxLength = 0
                colvarFk_Matricula.AutoIncrement = false
                colvarFk_Matricula.IsNullable = true
                colvarFk_Matricula.IsPrimaryKey = false
                colvarFk_Matricula.IsForeignKey = false
                colvarFk_Matricula.IsReadOnly = false
                schemaTable.Columns.Add(colvarFk_Matricula)
                
                ' FK_Ano takes position 4. It is a separate column from AnoLectivo, which comes
                ' later at position 8, and nothing here links the two.
                Dim colvarFk_Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Ano.ColumnName = "FK_Ano"
                colvarFk_Ano.DataType = DbType.Int32
                colvarFk_Ano.MaxLength = 0
                colvarFk_Ano.AutoIncrement = false
                colvarFk_Ano.IsNullable = true
                colvarFk_Ano.IsPrimaryKey = false
                colvarFk_Ano.IsForeignKey = false
                colvarFk_Ano.IsReadOnly = false
                schemaTable.Columns.Add(colvarFk_Ano)
                
                ' FK_Turma is the last of the FK_ run, at position 5.
                Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Turma.ColumnName = "FK_Turma"
                colvarFk_Turma.DataType = DbType.Int32
                colvarFk_Turma.MaxLength = 0
                colvarFk_Turma.AutoIncrement = false
                colvarFk_Turma.IsNullable = true
                colvarFk_Turma.IsPrimaryKey = false
                colvarFk_Turma.IsForeignKey = false
                colvarFk_Turma.IsReadOnly = false
                schemaTable.Columns.Add(colvarFk_Turma)
                
                ' NomeTurma, at position 6, is the first text column. A String property maps onto
                ' it directly, without the HasValue pattern.
                Dim colvarNomeTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeTurma.ColumnName = "NomeTurma"
                colvarNomeTurma.DataType = DbType.AnsiString
                ' NomeTurma is declared with a length of 255. AnsiString maps to a non-Unicode
                ' character type, so characters outside the database code page may not be stored
                ' as sent.
                colvarNomeTurma.MaxLength = 255
                colvarNomeTurma.AutoIncrement = false
                colvarNomeTurma.IsNullable = true
                colvarNomeTurma.IsPrimaryKey = false
                colvarNomeTurma.IsForeignKey = false
                colvarNomeTurma.IsReadOnly = false
                schemaTable.Columns.Add(colvarNomeTurma)
                
                ' Repetente, at position 7, is the first Boolean column. A nullable bit gives
                ' three states, True, False and NULL, which the Repetente property folds into two.
                Dim colvarRepetente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarRepetente.ColumnName = "Repetente"
                colvarRepetente.DataType = DbType.Boolean
                colvarRepetente.MaxLength = 0
                colvarRepetente.AutoIncrement = false
                colvarRepetente.IsNullable = true
                colvarRepetente.IsPrimaryKey = false
                colvarRepetente.IsForeignKey = false
                colvarRepetente.IsReadOnly = false
                schemaTable.Columns.Add(colvarRepetente)
                
                ' AnoLectivo, at position 8, is a plain nullable Int32. Nothing in this class
                ' restricts its range, so any Integer, zero or negative included, is stored as
                ' given.
                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = false
                colvarAnoLectivo.IsNullable = true
                colvarAnoLectivo.IsPrimaryKey = false
                colvarAnoLectivo.IsForeignKey = false
                colvarAnoLectivo.IsReadOnly = false
                schemaTable.Columns.Add(colvarAnoLectivo)
                
                ' FK_Escalao sits at position 9, apart from the FK_ run at 1 to 5, because
                ' NomeTurma, Repetente and AnoLectivo were added in between.
                Dim colvarFk_Escalao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Escalao.ColumnName = "FK_Escalao"
                colvarFk_Escalao.DataType = DbType.Int32
                colvarFk_Escalao.MaxLength = 0
                colvarFk_Escalao.AutoIncrement = false
                colvarFk_Escalao.IsNullable = true
                colvarFk_Escalao.IsPrimaryKey = false
                colvarFk_Escalao.IsForeignKey = false
                colvarFk_Escalao.IsReadOnly = false
                schemaTable.Columns.Add(colvarFk_Escalao)
                
                ' ValorCapitacao takes position 10 and is the only Double column in the table.
                Dim colvarValorCapitacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorCapitacao.ColumnName = "ValorCapitacao"
                ' ValorCapitacao is a Double, so values are binary floating point. A figure such
                ' as 0.1 is held approximately, and two amounts worked out in different ways may
                ' differ in the last digits.
                colvarValorCapitacao.DataType = DbType.Double
                colvarValorCapitacao.MaxLength = 0
                colvarValorCapitacao.AutoIncrement = false
                colvarValorCapitacao.IsNullable = true
                colvarValorCapitacao.IsPrimaryKey = false
                colvarValorCapitacao.IsForeignKey = false
                colvarValorCapitacao.IsReadOnly = false
                schemaTable.Columns.Add(colvarValorCapitacao)
                
                ' NumeroElementosAgregado, at position 11, is a nullable Int32 like the FK_
                ' columns but is not named as one.
                Dim colvarNumeroElementosAgregado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumeroElementosAgregado.ColumnName = "NumeroElementosAgregado"
                colvarNumeroElementosAgregado.DataType = DbType.Int32
                colvarNumeroElementosAgregado.MaxLength = 0
                colvarNumeroElementosAgregado.AutoIncrement = false
                colvarNumeroElementosAgregado.IsNullable = true
                colvarNumeroElementosAgregado.IsPrimaryKey = false
                colvarNumeroElementosAgregado.IsForeignKey = false
                colvarNumeroElementosAgregado.IsReadOnly = false
                schemaTable.Columns.Add(colvarNumeroElementosAgregado)
                
                ' MudouEscalaoManual opens a run of eight nullable Boolean columns at positions 12
                ' to 19: MudouEscalaoManual, FichaIncompleta, AlunoNEE, EmprestimoLivros,
                ' SemLivros, Institucionalizado, RSI and TemIrmaos.
                Dim colvarMudouEscalaoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMudouEscalaoManual.ColumnName = "MudouEscalaoManual"
                colvarMudouEscalaoManual.DataType = DbType.Boolean
                colvarMudouEscalaoManual.MaxLength = 0
                colvarMudouEscalaoManual.AutoIncrement = false
                colvarMudouEscalaoManual.IsNullable = true
                colvarMudouEscalaoManual.IsPrimaryKey = false
                colvarMudouEscalaoManual.IsForeignKey = false
                colvarMudouEscalaoManual.IsReadOnly = false
                schemaTable.Columns.Add(colvarMudouEscalaoManual)
                
                ' FichaIncompleta is position 13 in the Boolean run.
                Dim colvarFichaIncompleta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFichaIncompleta.ColumnName = "FichaIncompleta"
                colvarFichaIncompleta.DataType = DbType.Boolean
                colvarFichaIncompleta.MaxLength = 0
                colvarFichaIncompleta.AutoIncrement = false
                colvarFichaIncompleta.IsNullable = true
                colvarFichaIncompleta.IsPrimaryKey = false
                colvarFichaIncompleta.IsForeignKey = false
                colvarFichaIncompleta.IsReadOnly = false
                schemaTable.Columns.Add(colvarFichaIncompleta)
                
                ' AlunoNEE is position 14.
                Dim colvarAlunoNEE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAlunoNEE.ColumnName = "AlunoNEE"
                colvarAlunoNEE.DataType = DbType.Boolean
                colvarAlunoNEE.MaxLength = 0
                colvarAlunoNEE.AutoIncrement = false
                colvarAlunoNEE.IsNullable = true
                colvarAlunoNEE.IsPrimaryKey = false
                colvarAlunoNEE.IsForeignKey = false
                colvarAlunoNEE.IsReadOnly = false
                schemaTable.Columns.Add(colvarAlunoNEE)
                
                Dim colvarEmprestimoLivros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEmprestimoLivros.ColumnName = "EmprestimoLivros"
                colvarEmprestimoLivros.DataType = DbType.Boolean
                colvarEmprestimoLivros.MaxLength = 0
                colvarEmprestimoLivros.AutoIncrement = false
                colvarEmprestimoLivros.IsNullable = true
                colvarEmprestimoLivros.IsPrimaryKey = false
                colvarEmprestimoLivros.IsForeignKey = false
                colvarEmprestimoLivros.IsReadOnly = false
                schemaTable.Columns.Add(colvarEmprestimoLivros)
                
                Dim colvarSemLivros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSemLivros.ColumnName = "SemLivros"
                colvarSemLivros.DataType = DbType.Boolean
                colvarSemLivros.MaxLength = 0
                colvarSemLivros.AutoIncrement = false
                colvarSemLivros.IsNullable = true
                colvarSemLivros.IsPrimaryKey = false
                colvarSemLivros.IsForeignKey = false
                colvarSemLivros.IsReadOnly = false
                schemaTable.Columns.Add(colvarSemLivros)
                
                Dim colvarInstitucionalizado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarInstitucionalizado.ColumnName = "Institucionalizado"
                colvarInstitucionalizado.DataType = DbType.Boolean
                colvarInstitucionalizado.MaxLength = 0
                colvarInstitucionalizado.AutoIncrement = false
                colvarInstitucionalizado.IsNullable = true
                colvarInstitucionalizado.IsPrimaryKey = false
                colvarInstitucionalizado.IsForeignKey = false
                colvarInstitucionalizado.IsReadOnly = false
                schemaTable.Columns.Add(colvarInstitucionalizado)
                
                ' RSI is position 18. It is the only column whose ColumnName is written all in
                ' capitals apart from the PK_ and FK_ prefixes, so Columns.Rsi must hold the same
                ' capitalised text.
                Dim colvarRsi As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarRsi.ColumnName = "RSI"
                colvarRsi.DataType = DbType.Boolean
                colvarRsi.MaxLength = 0
                colvarRsi.AutoIncrement = false
                colvarRsi.IsNullable = true
                colvarRsi.IsPrimaryKey = false
                colvarRsi.IsForeignKey = false
                colvarRsi.IsReadOnly = false
                schemaTable.Columns.Add(colvarRsi)
                
                Dim colvarTemIrmaos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTemIrmaos.ColumnName = "TemIrmaos"
                colvarTemIrmaos.DataType = DbType.Boolean
                colvarTemIrmaos.MaxLength = 0
                colvarTemIrmaos.AutoIncrement = false
                colvarTemIrmaos.IsNullable = true
                colvarTemIrmaos.IsPrimaryKey = false
                colvarTemIrmaos.IsForeignKey = false
                colvarTemIrmaos.IsReadOnly = false
                schemaTable.Columns.Add(colvarTemIrmaos)
                
                ' Observacoes takes position 20, right after the Boolean run ends at TemIrmaos,
                ' position 19.
                Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarObservacoes.ColumnName = "Observacoes"
                colvarObservacoes.DataType = DbType.AnsiString
                ' Integer.MaxValue declares Observacoes as text of unbounded length rather than a
                ' fixed size.
                colvarObservacoes.MaxLength = Integer.MaxValue
                colvarObservacoes.AutoIncrement = false
                colvarObservacoes.IsNullable = true
                colvarObservacoes.IsPrimaryKey = false
                colvarObservacoes.IsForeignKey = false
                colvarObservacoes.IsReadOnly = false
                schemaTable.Columns.Add(colvarObservacoes)
                
                ' The four audit columns, CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, are
                ' nullable. Insert and Update write them from their arguments like any other
                ' column.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' CreatedOn, at position 21, is the first of the four audit columns, which fill
                ' positions 21 to 24.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                schemaTable.Columns.Add(colvarCreatedOn)
                
                ' CreatedBy takes position 22 and, like ModifiedBy, is AnsiString.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy are declared at 50 characters, so a user name longer
                ' than that does not fit the column.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                schemaTable.Columns.Add(colvarCreatedBy)
                
                ' ModifiedOn takes position 23.
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                schemaTable.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                ' The 50-character limit matches CreatedBy, so both user-name columns accept the
                ' same length.
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schemaTable.Columns.Add(colvarModifiedBy)
                
                ' NaoAtribuirAse is another nullable Boolean, at position 25, and sits outside the
                ' run at 12 to 19.
                Dim colvarNaoAtribuirAse As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNaoAtribuirAse.ColumnName = "NaoAtribuirAse"
                colvarNaoAtribuirAse.DataType = DbType.Boolean
                colvarNaoAtribuirAse.MaxLength = 0
                colvarNaoAtribuirAse.AutoIncrement = false
                colvarNaoAtribuirAse.IsNullable = true
                colvarNaoAtribuirAse.IsPrimaryKey = false
                colvarNaoAtribuirAse.IsForeignKey = false
                colvarNaoAtribuirAse.IsReadOnly = false
                schemaTable.Columns.Add(colvarNaoAtribuirAse)
                
                ' EscAbonoFamilia, at position 26, is an Int32 despite its name, and its property
                ' reads NULL as 0 like the FK_ columns.
                Dim colvarEscAbonoFamilia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEscAbonoFamilia.ColumnName = "EscAbonoFamilia"
                colvarEscAbonoFamilia.DataType = DbType.Int32
                colvarEscAbonoFamilia.MaxLength = 0
                colvarEscAbonoFamilia.AutoIncrement = false
                colvarEscAbonoFamilia.IsNullable = true
                colvarEscAbonoFamilia.IsPrimaryKey = false
                colvarEscAbonoFamilia.IsForeignKey = false
                colvarEscAbonoFamilia.IsReadOnly = false
                schemaTable.Columns.Add(colvarEscAbonoFamilia)
                
                ' MatriculaInovarAlunos, MatriculaInovarProfissional and MatriculaInovarEFA are
                ' three nullable Booleans at positions 27, 28 and 29.
                Dim colvarMatriculaInovarAlunos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMatriculaInovarAlunos.ColumnName = "MatriculaInovarAlunos"
                colvarMatriculaInovarAlunos.DataType = DbType.Boolean
                colvarMatriculaInovarAlunos.MaxLength = 0
                colvarMatriculaInovarAlunos.AutoIncrement = false
                colvarMatriculaInovarAlunos.IsNullable = true
                colvarMatriculaInovarAlunos.IsPrimaryKey = false
                colvarMatriculaInovarAlunos.IsForeignKey = false
                colvarMatriculaInovarAlunos.IsReadOnly = false
                schemaTable.Columns.Add(colvarMatriculaInovarAlunos)
                
                Dim colvarMatriculaInovarProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMatriculaInovarProfissional.ColumnName = "MatriculaInovarProfissional"
                colvarMatriculaInovarProfissional.DataType = DbType.Boolean
                colvarMatriculaInovarProfissional.MaxLength = 0
                colvarMatriculaInovarProfissional.AutoIncrement = false
                colvarMatriculaInovarProfissional.IsNullable = true
                colvarMatriculaInovarProfissional.IsPrimaryKey = false
                colvarMatriculaInovarProfissional.IsForeignKey = false
                colvarMatriculaInovarProfissional.IsReadOnly = false
                schemaTable.Columns.Add(colvarMatriculaInovarProfissional)
                
                Dim colvarMatriculaInovarEFA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMatriculaInovarEFA.ColumnName = "MatriculaInovarEFA"
                colvarMatriculaInovarEFA.DataType = DbType.Boolean
                colvarMatriculaInovarEFA.MaxLength = 0
                colvarMatriculaInovarEFA.AutoIncrement = false
                colvarMatriculaInovarEFA.IsNullable = true
                colvarMatriculaInovarEFA.IsPrimaryKey = false
                colvarMatriculaInovarEFA.IsForeignKey = false
                colvarMatriculaInovarEFA.IsReadOnly = false
                schemaTable.Columns.Add(colvarMatriculaInovarEFA)
                
                ' DataUltimaAlteracao, at position 30, is a third DateTime column beside CreatedOn
                ' and ModifiedOn. Its property uses the same 1900-01-01 fallback.
                Dim colvarDataUltimaAlteracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDataUltimaAlteracao.ColumnName = "DataUltimaAlteracao"
                colvarDataUltimaAlteracao.DataType = DbType.DateTime
                colvarDataUltimaAlteracao.MaxLength = 0
                colvarDataUltimaAlteracao.AutoIncrement = false
                colvarDataUltimaAlteracao.IsNullable = true
                colvarDataUltimaAlteracao.IsPrimaryKey = false
                colvarDataUltimaAlteracao.IsForeignKey = false
                colvarDataUltimaAlteracao.IsReadOnly = false
                schemaTable.Columns.Add(colvarDataUltimaAlteracao)
                
                ' ObservacoesAlteracao, at position 31, is the final column added.
                Dim colvarObservacoesAlteracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarObservacoesAlteracao.ColumnName = "ObservacoesAlteracao"
                colvarObservacoesAlteracao.DataType = DbType.AnsiString
                ' ObservacoesAlteracao is capped at 500 characters, unlike Observacoes, which has
                ' no declared limit.
                colvarObservacoesAlteracao.MaxLength = 500
                colvarObservacoesAlteracao.AutoIncrement = false
                colvarObservacoesAlteracao.IsNullable = true
                colvarObservacoesAlteracao.IsPrimaryKey = false
                colvarObservacoesAlteracao.IsForeignKey = false
                colvarObservacoesAlteracao.IsReadOnly = false
                schemaTable.Columns.Add(colvarObservacoesAlteracao)
                
                ' BaseSchema is assigned only after all 32 columns are added, and Schema tests it
                ' for Nothing to decide whether to build. The list is then registered with the
                ' SubSonicProviderGallerex provider under the table name, so queries against
                ' S_Candidaturas can resolve it. That provider name must match the one passed to
                ' DataService.GetInstance above.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("S_Candidaturas",schemaTable)
            End If
        End Sub
        
#End Region
        
#Region " QUERY ACCESSOR"
        
        ''' <summary>
        ''' Each call returns a new Query over S_Candidaturas. Going through Schema ensures the
        ''' column list exists first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' No instance is involved, so this is how S_Candidaturas is read in bulk. Filters on
            ' the Query should name columns through the Columns structure, for example
            ' Columns.Fk_Aluno, so the spelling matches the schema.
            Return New Query(Schema)
        End Function
        
#End Region
        
#Region " PROPERTIES "
        
        ''' <summary>
        ''' Read as a plain Integer with no null handling, which relies on PK_Candidatura being
        ''' declared non-nullable.
        ''' </summary>
        <XmlAttribute("Pk_Candidatura")> _
        Public Property Pk_Candidatura() As Integer
            Get
                ' The value is read straight into an Integer, with no Nullable step and no
                ' fallback branch, unlike every other numeric getter in this class.
                Return GetColumnValue(Of Integer)(Columns.Pk_Candidatura)
            End Get
            Set(ByVal value As Integer)
                ' Setting this on an instance changes which row a later update targets. Update
                ' uses exactly this to choose the row it writes.
                SetColumnValue(Columns.Pk_Candidatura, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Like every nullable integer property here, a NULL column reads as 0. A missing school
        ''' therefore looks the same as a stored 0; check Fk_EscolaHasValue when the difference
        ''' matters.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' For a row whose FK_Escola is NULL, c.HasValue is False and the getter returns 0.
                ' For a stored 12 it returns 12.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter takes an Integer, so it can only store a real number. Assigning 0
                ' writes 0, and only Fk_EscolaHasValue = False turns the column back to NULL.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of serialized output. XML therefore carries Fk_Escola as 0
        ''' for a NULL column, and after a round trip the NULL comes back as a stored 0. Every
        ''' HasValue property in this class behaves the same way.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                ' Comparing a Nullable to Nothing with Is is True exactly when it has no value, so
                ' this test is the same as Not HasValue.
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                ' check is read before either branch, although only the True branch uses it.
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
                ' False clears the column to NULL whatever it held.
                If (Not value) Then 
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' True only fills a NULL column with 0 and leaves an existing value untouched.
                    ' For example, a stored 7 stays 7, and a NULL becomes 0.
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Fk_Aluno reads NULL as 0; Fk_AlunoHasValue tells a missing pupil apart from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                ' The getter has the same shape as Fk_Escola's. A stored FK_Aluno of 305 reads as
                ' 305, and NULL reads as 0.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Insert and Update pass their varFk_Aluno through this setter, so the value they
                ' receive is the value that goes into the record.
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                ' This is the getter to check before treating Fk_Aluno = 0 as a real identifier.
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno)
                If (Not value) Then 
                    ' Assigning Nothing through SetColumnValue is what marks FK_Aluno as NULL.
                    ' Fk_Aluno itself cannot do this, because it takes an Integer.
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' The ElseIf is reached only when value is True, so the condition reduces to
                    ' the column being NULL. A stored value is left as it is.
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Fk_Matricula reads NULL as 0; use Fk_MatriculaHasValue to detect a missing enrolment.
        ''' </summary>
        <XmlAttribute("Fk_Matricula")> _
        Public Property Fk_Matricula() As Integer
            Get
                ' NULL and a stored 0 both come out of this getter as 0.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is accepted, negative values included. No range is checked before
                ' the value goes into the record.
                SetColumnValue(Columns.Fk_Matricula, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_MatriculaHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)
                If (Not value) Then 
                    ' Setting Fk_MatriculaHasValue to False discards the stored value. Setting it
                    ' back to True afterwards gives 0, not the old number.
                    SetColumnValue(Columns.Fk_Matricula, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.Fk_Matricula, 0)
                End If
            End Set
        End Property
        
        <XmlAttribute("Fk_Ano")> _
        Public Property Fk_Ano() As Integer
            Get
                ' FK_Ano follows the same NULL-to-0 rule. A stored 3 returns 3, and NULL returns
                ' 0.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Ano)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' This writes only FK_Ano. AnoLectivo is a separate column and keeps its own
                ' value.
                SetColumnValue(Columns.Fk_Ano, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_AnoHasValue() As Boolean
            Get
                ' The test is done on the raw Nullable, so it sees NULL even though Fk_Ano reports
                ' 0.
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Ano) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Ano)
                If (Not value) Then 
                    ' Clearing to NULL here affects only FK_Ano. The other FK_ columns keep their
                    ' values.
                    SetColumnValue(Columns.Fk_Ano, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.Fk_Ano, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Fk_Turma reads NULL as 0. NomeTurma is a separate column and is not derived from this
        ''' one.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                ' A NULL FK_Turma reads as 0, even when NomeTurma holds text.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Writing Fk_Turma leaves NomeTurma unchanged, so the two can disagree unless the
                ' caller sets both.
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The pattern is the same as for every integer HasValue setter. False gives NULL;
                ' True gives 0 only if the column was NULL.
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
                If (Not value) Then 
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' NomeTurma has no HasValue companion, because a String can hold Nothing directly.
        ''' </summary>
        <XmlAttribute("NomeTurma")> _
        Public Property NomeTurma() As String
            Get
                ' Unlike the Integer and Boolean getters, this one has no fallback branch, so
                ' whatever GetColumnValue yields for a NULL column is returned unchanged.
                Return GetColumnValue(Of String)(Columns.NomeTurma)
            End Get
            Set(ByVal value As String)
                ' No length check happens here. A value longer than the 255 declared for NomeTurma
                ' reaches the record as it is.
                SetColumnValue(Columns.NomeTurma, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable Boolean columns read NULL as False, so False alone does not show whether the
        ''' flag was stored or never set. RepetenteHasValue separates the two cases.
        ''' </summary>
        <XmlAttribute("Repetente")> _
        Public Property Repetente() As Boolean
            Get
                ' For a NULL Repetente, c.HasValue is False and the getter returns False. A stored
                ' True returns True and a stored False returns False, so two of the three column
                ' states map to False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Repetente)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter stores a real Boolean. Writing False records an explicit False, which
                ' RepetenteHasValue then reports as present.
                SetColumnValue(Columns.Repetente, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property RepetenteHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Repetente) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Repetente)
                If (Not value) Then 
                    ' False clears the flag to NULL, even when it held True.
                    SetColumnValue(Columns.Repetente, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' Setting RepetenteHasValue to True on a NULL column stores False, not True.
                    SetColumnValue(Columns.Repetente, false)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AnoLectivo reads NULL as 0; a 0 here may be a stored 0 or no value at all.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                ' For a NULL AnoLectivo, c.HasValue is False and 0 comes back.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The Integer is stored exactly as given, with no check against any range.
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo)
                If (Not value) Then 
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Fk_Escalao reads NULL as 0. Insert and Update store whatever the caller passes,
        ''' including 0, so 0 does not by itself mean NULL.
        ''' </summary>
        <XmlAttribute("Fk_Escalao")> _
        Public Property Fk_Escalao() As Integer
            Get
                ' A stored FK_Escalao of 2 reads as 2, and NULL reads as 0.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escalao)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' MudouEscalaoManual is a separate column, and this setter does not touch it when
                ' Fk_Escalao changes.
                SetColumnValue(Columns.Fk_Escalao, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_EscalaoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escalao) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escalao)
                If (Not value) Then 
                    SetColumnValue(Columns.Fk_Escalao, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.Fk_Escalao, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A NULL ValorCapitacao reads as 0.0, which cannot be told apart from a stored zero amount
        ''' without ValorCapitacaoHasValue.
        ''' </summary>
        <XmlAttribute("ValorCapitacao")> _
        Public Property ValorCapitacao() As Double
            Get
                ' The fallback is 0, which as a Double is 0.0. A NULL amount and a stored zero
                ' amount therefore return the same number here.
                Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorCapitacao)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The Double is stored as given. No rounding happens in this setter, so a computed
                ' amount keeps whatever binary approximation it already had.
                SetColumnValue(Columns.ValorCapitacao, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ValorCapitacaoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorCapitacao) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorCapitacao)
                If (Not value) Then 
                    SetColumnValue(Columns.ValorCapitacao, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' True on a NULL column stores 0. That is an Integer literal converted to the
                    ' Double 0.0 when it reaches the column.
                    SetColumnValue(Columns.ValorCapitacao, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A NULL NumeroElementosAgregado reads as 0, the same as a stored count of 0. Check
        ''' NumeroElementosAgregadoHasValue before treating 0 as a real count.
        ''' </summary>
        <XmlAttribute("NumeroElementosAgregado")> _
        Public Property NumeroElementosAgregado() As Integer
            Get
                ' For a household count stored as 4, the getter returns 4. For NULL it returns 0.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroElementosAgregado)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer goes in, zero and negative numbers included. This class checks no
                ' lower bound.
                SetColumnValue(Columns.NumeroElementosAgregado, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property NumeroElementosAgregadoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroElementosAgregado) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroElementosAgregado)
                If (Not value) Then 
                    SetColumnValue(Columns.NumeroElementosAgregado, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' True on a NULL column stores a count of 0, which then reads as a real value.
                    SetColumnValue(Columns.NumeroElementosAgregado, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MudouEscalaoManual reads NULL as False like the other flags; Insert and Update always
        ''' store the flag passed in.
        ''' </summary>
        <XmlAttribute("MudouEscalaoManual")> _
        Public Property MudouEscalaoManual() As Boolean
            Get
                ' NULL and a stored False both come back as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MudouEscalaoManual)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The flag is written as given. Nothing here compares it with Fk_Escalao or
                ' updates it when Fk_Escalao changes.
                SetColumnValue(Columns.MudouEscalaoManual, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MudouEscalaoManualHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MudouEscalaoManual) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MudouEscalaoManual)
                If (Not value) Then 
                    SetColumnValue(Columns.MudouEscalaoManual, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' As with Repetente, True on a NULL column stores False rather than True.
                    SetColumnValue(Columns.MudouEscalaoManual, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("FichaIncompleta")> _
        Public Property FichaIncompleta() As Boolean
            Get
                ' FichaIncompleta follows the same rule as the other flags: NULL reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.FichaIncompleta)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writing False stores an explicit False, so FichaIncompletaHasValue reports True
                ' afterwards.
                SetColumnValue(Columns.FichaIncompleta, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property FichaIncompletaHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.FichaIncompleta) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.FichaIncompleta)
                If (Not value) Then 
                    SetColumnValue(Columns.FichaIncompleta, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.FichaIncompleta, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("AlunoNEE")> _
        Public Property AlunoNEE() As Boolean
            Get
                ' A NULL AlunoNEE reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlunoNEE)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter accepts only True or False. Only AlunoNEEHasValue = False can bring
                ' back NULL.
                SetColumnValue(Columns.AlunoNEE, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property AlunoNEEHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlunoNEE) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlunoNEE)
                If (Not value) Then 
                    SetColumnValue(Columns.AlunoNEE, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.AlunoNEE, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("EmprestimoLivros")> _
        Public Property EmprestimoLivros() As Boolean
            Get
                ' A NULL EmprestimoLivros reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EmprestimoLivros)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' EmprestimoLivros and SemLivros are separate columns. Setting one does not change
                ' the other, so both may be True at once.
                SetColumnValue(Columns.EmprestimoLivros, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property EmprestimoLivrosHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EmprestimoLivros) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EmprestimoLivros)
                If (Not value) Then 
                    SetColumnValue(Columns.EmprestimoLivros, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.EmprestimoLivros, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("SemLivros")> _
        Public Property SemLivros() As Boolean
            Get
                ' A NULL SemLivros reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SemLivros)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Any Boolean is stored as given, with no check against EmprestimoLivros.
                SetColumnValue(Columns.SemLivros, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property SemLivrosHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SemLivros) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SemLivros)
                If (Not value) Then 
                    SetColumnValue(Columns.SemLivros, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.SemLivros, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("Institucionalizado")> _
        Public Property Institucionalizado() As Boolean
            Get
                ' A NULL Institucionalizado reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Institucionalizado)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The flag is stored as given.
                SetColumnValue(Columns.Institucionalizado, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property InstitucionalizadoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Institucionalizado) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Institucionalizado)
                If (Not value) Then 
                    SetColumnValue(Columns.Institucionalizado, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.Institucionalizado, false)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute uses the property spelling Rsi, while the database column is RSI, so the
        ''' XML name and the SQL name differ here.
        ''' </summary>
        <XmlAttribute("Rsi")> _
        Public Property Rsi() As Boolean
            Get
                ' Columns.Rsi supplies the column name RSI, so the lookup works although the
                ' property is spelled Rsi.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Rsi)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The value goes to the RSI column through the same Columns.Rsi field the getter
                ' uses.
                SetColumnValue(Columns.Rsi, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property RsiHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Rsi) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Rsi)
                If (Not value) Then 
                    ' Clearing sets RSI to NULL, after which Rsi reads False and RsiHasValue reads
                    ' False.
                    SetColumnValue(Columns.Rsi, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.Rsi, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("TemIrmaos")> _
        Public Property TemIrmaos() As Boolean
            Get
                ' A NULL TemIrmaos reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemIrmaos)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The flag is stored as given.
                SetColumnValue(Columns.TemIrmaos, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property TemIrmaosHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemIrmaos) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemIrmaos)
                If (Not value) Then 
                    SetColumnValue(Columns.TemIrmaos, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.TemIrmaos, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("Observacoes")> _
        Public Property Observacoes() As String
            Get
                ' Observacoes has no declared length limit, and this getter returns the text as
                ' held, with no fallback for NULL.
                Return GetColumnValue(Of String)(Columns.Observacoes)
            End Get
            Set(ByVal value As String)
                ' No trimming or length check is done here. The text is stored as passed.
                SetColumnValue(Columns.Observacoes, value)
            End Set
        End Property
        
        ''' <summary>
        ''' A NULL CreatedOn reads as 1 January 1900 rather than DateTime.MinValue. A stored date of
        ''' 1900-01-01 reads the same, so use CreatedOnHasValue to test for NULL.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' c ends up holding either the placeholder or the stored date, and is returned
                ' once at the end.
                Dim c As DateTime
                Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not d.HasValue Then
                    ' New DateTime(1900, 1, 1) is midnight with DateTimeKind.Unspecified. A stored
                    ' 1900-01-01 00:00:00 therefore compares equal to it.
                    c = New DateTime(1900, 1, 1)
                Else
                    c = d.Value
                End If
                Return c
            End Get
            Set(ByVal value As DateTime)
                ' The setter takes a DateTime, which cannot be Nothing. CreatedOnHasValue = False
                ' is the way to store NULL.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                ' The test reads the raw Nullable(Of DateTime), so it sees NULL where the
                ' CreatedOn getter would return the 1900 placeholder.
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not value) Then 
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' Setting CreatedOnHasValue to True on a NULL column writes the 1900-01-01
                    ' placeholder into the record. Once saved, it is an ordinary date in the
                    ' table.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CreatedBy is written from the Insert and Update arguments. The acting user name is
        ''' passed to Save separately.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Like the other String getters, there is no fallback, and the value is returned
                ' as GetColumnValue gives it.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        
        ''' <summary>
        ''' A NULL ModifiedOn reads as 1 January 1900, the same placeholder as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' The logic is the same as CreatedOn's getter, with the same 1900-01-01
                ' placeholder for NULL.
                Dim c As DateTime
                Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not d.HasValue Then
                    c = New DateTime(1900, 1, 1)
                Else
                    c = d.Value
                End If
                Return c
            End Get
            Set(ByVal value As DateTime)
                ' Writing ModifiedOn leaves DataUltimaAlteracao untouched. The two date columns
                ' are set independently.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not value) Then 
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' True on a NULL column stores 1900-01-01 as a real value.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' ModifiedBy is returned as held, with no fallback.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                ' No length check is done here against the 50 characters declared for ModifiedBy.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
        
        ''' <summary>
        ''' NaoAtribuirAse reads NULL as False, so an unset flag looks the same as an explicit
        ''' False.
        ''' </summary>
        <XmlAttribute("NaoAtribuirAse")> _
        Public Property NaoAtribuirAse() As Boolean
            Get
                ' A NULL NaoAtribuirAse reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NaoAtribuirAse)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The flag is stored as given.
                SetColumnValue(Columns.NaoAtribuirAse, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property NaoAtribuirAseHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NaoAtribuirAse) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NaoAtribuirAse)
                If (Not value) Then 
                    SetColumnValue(Columns.NaoAtribuirAse, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.NaoAtribuirAse, false)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EscAbonoFamilia reads NULL as 0 like the other integers; EscAbonoFamiliaHasValue tells
        ''' them apart.
        ''' </summary>
        <XmlAttribute("EscAbonoFamilia")> _
        Public Property EscAbonoFamilia() As Integer
            Get
                ' A NULL EscAbonoFamilia reads as 0. A stored 2 reads as 2.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.EscAbonoFamilia)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is stored, with no range check.
                SetColumnValue(Columns.EscAbonoFamilia, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property EscAbonoFamiliaHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.EscAbonoFamilia) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.EscAbonoFamilia)
                If (Not value) Then 
                    SetColumnValue(Columns.EscAbonoFamilia, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.EscAbonoFamilia, 0)
                End If
            End Set
        End Property
        
        <XmlAttribute("MatriculaInovarAlunos")> _
        Public Property MatriculaInovarAlunos() As Boolean
            Get
                ' A NULL MatriculaInovarAlunos reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarAlunos)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The three MatriculaInovar flags are independent. Setting this one leaves
                ' MatriculaInovarProfissional and MatriculaInovarEFA unchanged.
                SetColumnValue(Columns.MatriculaInovarAlunos, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MatriculaInovarAlunosHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarAlunos) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarAlunos)
                If (Not value) Then 
                    SetColumnValue(Columns.MatriculaInovarAlunos, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.MatriculaInovarAlunos, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("MatriculaInovarProfissional")> _
        Public Property MatriculaInovarProfissional() As Boolean
            Get
                ' A NULL MatriculaInovarProfissional reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarProfissional)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The flag is stored as given.
                SetColumnValue(Columns.MatriculaInovarProfissional, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MatriculaInovarProfissionalHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarProfissional) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarProfissional)
                If (Not value) Then 
                    SetColumnValue(Columns.MatriculaInovarProfissional, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.MatriculaInovarProfissional, false)
                End If
            End Set
        End Property
        
        <XmlAttribute("MatriculaInovarEFA")> _
        Public Property MatriculaInovarEFA() As Boolean
            Get
                ' A NULL MatriculaInovarEFA reads as False.
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarEFA)
                If Not c.HasValue Then
                    Return false
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The flag is stored as given.
                SetColumnValue(Columns.MatriculaInovarEFA, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MatriculaInovarEFAHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarEFA) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MatriculaInovarEFA)
                If (Not value) Then 
                    SetColumnValue(Columns.MatriculaInovarEFA, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    SetColumnValue(Columns.MatriculaInovarEFA, false)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A NULL DataUltimaAlteracao reads as 1 January 1900. Callers comparing dates should test
        ''' DataUltimaAlteracaoHasValue first, or the placeholder will sort before every real date.
        ''' </summary>
        <XmlAttribute("DataUltimaAlteracao")> _
        Public Property DataUltimaAlteracao() As DateTime
            Get
                Dim c As DateTime
                ' The raw value is read as Nullable(Of DateTime), so the getter can tell NULL
                ' apart before substituting the placeholder.
                Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataUltimaAlteracao)
                If Not d.HasValue Then
                    c = New DateTime(1900, 1, 1)
                Else
                    c = d.Value
                End If
                Return c
            End Get
            Set(ByVal value As DateTime)
                ' A DateTime cannot be Nothing, so this setter always stores a date. Only
                ' DataUltimaAlteracaoHasValue = False can clear the column.
                SetColumnValue(Columns.DataUltimaAlteracao, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property DataUltimaAlteracaoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataUltimaAlteracao) Is Nothing Then
                    Return false
                Else
                    Return true
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim check As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataUltimaAlteracao)
                If (Not value) Then 
                    SetColumnValue(Columns.DataUltimaAlteracao, Nothing)
                Else If (value And (Not check.HasValue)) Then 
                    ' True on a NULL column stores 1900-01-01, which then counts as a real
                    ' last-change date.
                    SetColumnValue(Columns.DataUltimaAlteracao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ObservacoesAlteracao holds at most 500 characters under the schema above.
        ''' </summary>
        <XmlAttribute("ObservacoesAlteracao")> _
        Public Property ObservacoesAlteracao() As String
            Get
                ' The text is returned as held, with no fallback.
                Return GetColumnValue(Of String)(Columns.ObservacoesAlteracao)
            End Get
            Set(ByVal value As String)
                ' No check is made here against the 500-character limit declared for this column.
                SetColumnValue(Columns.ObservacoesAlteracao, value)
            End Set
        End Property
        
#End Region
        
#Region " MISC "
        
        '''<summary>
        '''Inserir um registo INSERT na base de dados.
        '''</summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer,ByVal varFk_Aluno As Integer,ByVal varFk_Matricula As Integer,ByVal varFk_Ano As Integer,ByVal varFk_Turma As Integer,ByVal varNomeTurma As String,ByVal varRepetente As Boolean,ByVal varAnoLectivo As Integer,ByVal varFk_Escalao As Integer,ByVal varValorCapitacao As Double,ByVal varNumeroElementosAgregado As Integer,ByVal varMudouEscalaoManual As Boolean,ByVal varFichaIncompleta As Boolean,ByVal varAlunoNEE As Boolean,ByVal varEmprestimoLivros As Boolean,ByVal varSemLivros As Boolean,ByVal varInstitucionalizado As Boolean,ByVal varRsi As Boolean,ByVal varTemIrmaos As Boolean,ByVal varObservacoes As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varNaoAtribuirAse As Boolean,ByVal varEscAbonoFamilia As Integer,ByVal varMatriculaInovarAlunos As Boolean,ByVal varMatriculaInovarProfissional As Boolean,ByVal varMatriculaInovarEFA As Boolean,ByVal varDataUltimaAlteracao As DateTime,ByVal varObservacoesAlteracao As String)
            ' New() applies defaults and marks the record new, then every column except the key is
            ' overwritten below. The Integer, Boolean, Double and DateTime arguments cannot be
            ' Nothing, so this method always stores a value in those nullable columns; a 0 or
            ' False argument is saved as 0 or False, not as NULL. To leave one of them NULL, build
            ' an instance, clear the matching HasValue property and call Save. Only the five
            ' String arguments can carry Nothing. The key assigned by the database is not returned
            ' to the caller.
            Dim item As Candidatura = New Candidatura()
            
            ' The assignments that follow copy the arguments one to one, in the same order as the
            ' parameter list. Their order has no effect on the result, since each writes a
            ' different column.
            item.Fk_Escola = varFk_Escola
            
            item.Fk_Aluno = varFk_Aluno
            
            item.Fk_Matricula = varFk_Matricula
            
            item.Fk_Ano = varFk_Ano
            
            item.Fk_Turma = varFk_Turma
            
            ' A String argument of Nothing passes straight through to NomeTurma. Unlike the
            ' Integer and Boolean arguments, this one can leave its column empty.
            item.NomeTurma = varNomeTurma
            
            ' From here on, each Boolean argument lands in its flag as True or False. The matching
            ' HasValue then reads True on this instance.
            item.Repetente = varRepetente
            
            item.AnoLectivo = varAnoLectivo
            
            item.Fk_Escalao = varFk_Escalao
            
            ' ValorCapitacao is assigned as passed. Insert does not round it or relate it to
            ' NumeroElementosAgregado.
            item.ValorCapitacao = varValorCapitacao
            
            item.NumeroElementosAgregado = varNumeroElementosAgregado
            
            item.MudouEscalaoManual = varMudouEscalaoManual
            
            item.FichaIncompleta = varFichaIncompleta
            
            item.AlunoNEE = varAlunoNEE
            
            item.EmprestimoLivros = varEmprestimoLivros
            
            item.SemLivros = varSemLivros
            
            item.Institucionalizado = varInstitucionalizado
            
            item.Rsi = varRsi
            
            item.TemIrmaos = varTemIrmaos
            
            ' Observacoes is one of the five String arguments. The others are NomeTurma,
            ' CreatedBy, ModifiedBy and ObservacoesAlteracao.
            item.Observacoes = varObservacoes
            
            ' CreatedOn is set from the caller's value. Nothing in this method derives it from the
            ' clock.
            item.CreatedOn = varCreatedOn
            
            ' CreatedBy comes from the argument. The user name handed to Save below is obtained
            ' separately, from the request or thread identity.
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.NaoAtribuirAse = varNaoAtribuirAse
            
            item.EscAbonoFamilia = varEscAbonoFamilia
            
            item.MatriculaInovarAlunos = varMatriculaInovarAlunos
            
            item.MatriculaInovarProfissional = varMatriculaInovarProfissional
            
            item.MatriculaInovarEFA = varMatriculaInovarEFA
            
            ' DataUltimaAlteracao is set from its own argument. This method neither compares it
            ' with ModifiedOn nor derives one from the other.
            item.DataUltimaAlteracao = varDataUltimaAlteracao
            
            ' This is the last column assignment, and it matches the last column in
            ' GetTableSchema. Every column from FK_Escola to ObservacoesAlteracao has now been
            ' set.
            item.ObservacoesAlteracao = varObservacoesAlteracao
            
            ' HttpContext.Current is Nothing outside an ASP.NET request, for example on a
            ' background thread or in a test runner. In that case the acting user comes from the
            ' thread's principal instead.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                ' The signed-in request user's name is passed to Save as the acting user for this
                ' record.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Thread.CurrentPrincipal carries whatever identity the host assigned to the
                ' current thread. Its Identity.Name becomes the acting user.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        '''<summary>
        '''Atualizar um registo Updade na base de dados 
        '''</summary>
        Public Shared Sub Update(ByVal varPk_Candidatura As Integer,ByVal varFk_Escola As Integer,ByVal varFk_Aluno As Integer,ByVal varFk_Matricula As Integer,ByVal varFk_Ano As Integer,ByVal varFk_Turma As Integer,ByVal varNomeTurma As String,ByVal varRepetente As Boolean,ByVal varAnoLectivo As Integer,ByVal varFk_Escalao As Integer,ByVal varValorCapitacao As Double,ByVal varNumeroElementosAgregado As Integer,ByVal varMudouEscalaoManual As Boolean,ByVal varFichaIncompleta As Boolean,ByVal varAlunoNEE As Boolean,ByVal varEmprestimoLivros As Boolean,ByVal varSemLivros As Boolean,ByVal varInstitucionalizado As Boolean,ByVal varRsi As Boolean,ByVal varTemIrmaos As Boolean,ByVal varObservacoes As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varNaoAtribuirAse As Boolean,ByVal varEscAbonoFamilia As Integer,ByVal varMatriculaInovarAlunos As Boolean,ByVal varMatriculaInovarProfissional As Boolean,ByVal varMatriculaInovarEFA As Boolean,ByVal varDataUltimaAlteracao As DateTime,ByVal varObservacoesAlteracao As String)
            ' New() applies column defaults and marks the item new before the arguments are copied
            ' in. Only the IsNew reset further down turns this into an update.
            Dim item As Candidatura = New Candidatura()
            
            ' The key chooses which row is written. It must be an existing PK_Candidatura and is
            ' never generated here.
            item.Pk_Candidatura = varPk_Candidatura
            
            ' From here the assignments match Insert argument for argument. Update's list is the
            ' same as Insert's with the key added in front, so each later argument sits one place
            ' further along.
            item.Fk_Escola = varFk_Escola
            
            item.Fk_Aluno = varFk_Aluno
            
            item.Fk_Matricula = varFk_Matricula
            
            item.Fk_Ano = varFk_Ano
            
            item.Fk_Turma = varFk_Turma
            
            ' A Nothing NomeTurma here writes an empty column over whatever the row held.
            item.NomeTurma = varNomeTurma
            
            item.Repetente = varRepetente
            
            item.AnoLectivo = varAnoLectivo
            
            item.Fk_Escalao = varFk_Escalao
            
            item.ValorCapitacao = varValorCapitacao
            
            item.NumeroElementosAgregado = varNumeroElementosAgregado
            
            item.MudouEscalaoManual = varMudouEscalaoManual
            
            item.FichaIncompleta = varFichaIncompleta
            
            item.AlunoNEE = varAlunoNEE
            
            item.EmprestimoLivros = varEmprestimoLivros
            
            item.SemLivros = varSemLivros
            
            item.Institucionalizado = varInstitucionalizado
            
            item.Rsi = varRsi
            
            item.TemIrmaos = varTemIrmaos
            
            ' Observacoes is replaced wholesale. There is no merging with the stored text.
            item.Observacoes = varObservacoes
            
            ' CreatedOn and CreatedBy are overwritten like every other column. Passing anything
            ' other than the stored creation details changes them on the row.
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            ' ModifiedOn is taken from the argument, the same as in Insert.
            item.ModifiedOn = varModifiedOn
            
            ' ModifiedBy comes from the argument. The user name for Save is obtained separately
            ' below.
            item.ModifiedBy = varModifiedBy
            
            item.NaoAtribuirAse = varNaoAtribuirAse
            
            item.EscAbonoFamilia = varEscAbonoFamilia
            
            item.MatriculaInovarAlunos = varMatriculaInovarAlunos
            
            item.MatriculaInovarProfissional = varMatriculaInovarProfissional
            
            item.MatriculaInovarEFA = varMatriculaInovarEFA
            
            item.DataUltimaAlteracao = varDataUltimaAlteracao
            
            ' ObservacoesAlteracao completes the set of 31 non-key columns written by this method.
            item.ObservacoesAlteracao = varObservacoesAlteracao
            
            ' Marking the item as not new makes Save issue an update keyed on Pk_Candidatura
            ' instead of an insert. The instance was never loaded, so every column is written from
            ' the arguments. Callers must therefore pass the full current record; any argument
            ' left at its type's default replaces the stored value.
            item.IsNew = false
            
            ' The acting user follows the same rule as in Insert: the request user inside ASP.NET,
            ' otherwise the thread's principal.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                ' This call and the one in the Else branch differ only in where the user name
                ' comes from. The item and its flags are the same.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a request, the thread's principal supplies the name, as it does in
                ' Insert.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
#End Region
        
#Region " Typed Columns "
        
        ''' <summary>
        ''' Every accessor in this region goes through Schema, so the first call from anywhere
        ''' builds the column list if no instance has done so yet.
        ''' </summary>
        Public Shared ReadOnly Property Pk_CandidaturaColumn() As TableSchema.TableColumn
            Get
                ' Columns are looked up by position, so index 0 means PK_Candidatura only because
                ' it is the first column added in GetTableSchema. If a column there is added,
                ' removed or moved, every index in this region shifts. Each accessor must then be
                ' renumbered to match, or it quietly returns a neighbouring column with no error.
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                ' Position 1 is FK_Escola, the second column added in GetTableSchema. The same
                ' rule holds for every accessor below: the index must equal the column's place in
                ' the Add sequence.
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                ' This returns the TableColumn object itself, not its name. For the plain name
                ' string, Columns.Fk_Aluno is the field to use.
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property NomeTurmaColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is NomeTurma, the first AnsiString column.
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property RepetenteColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is Repetente, the first Boolean.
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_EscalaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorCapitacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is ValorCapitacao, the one Double column.
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumeroElementosAgregadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property MudouEscalaoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property FichaIncompletaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property AlunoNEEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property EmprestimoLivrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        Public Shared ReadOnly Property SemLivrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property InstitucionalizadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        
        Public Shared ReadOnly Property RsiColumn() As TableSchema.TableColumn
            Get
                ' Index 18 holds the column whose ColumnName is RSI. The accessor is named after
                ' the property spelling, Rsi.
                Return Schema.Columns(18)
            End Get
        End Property
        
        Public Shared ReadOnly Property TemIrmaosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        
        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                ' Index 20 is Observacoes, the text column with no declared length.
                Return Schema.Columns(20)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 21 to 24 are the audit columns, in the order CreatedOn, CreatedBy,
                ' ModifiedOn, ModifiedBy.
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
                ' Index 24 is ModifiedBy, the last of the four audit columns.
                Return Schema.Columns(24)
            End Get
        End Property
        
        Public Shared ReadOnly Property NaoAtribuirAseColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property
        
        Public Shared ReadOnly Property EscAbonoFamiliaColumn() As TableSchema.TableColumn
            Get
                ' Index 26 is EscAbonoFamilia, between NaoAtribuirAse at 25 and the three
                ' MatriculaInovar flags at 27 to 29.
                Return Schema.Columns(26)
            End Get
        End Property
        
        Public Shared ReadOnly Property MatriculaInovarAlunosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property
        
        Public Shared ReadOnly Property MatriculaInovarProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property
        
        Public Shared ReadOnly Property MatriculaInovarEFAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property
        
        Public Shared ReadOnly Property DataUltimaAlteracaoColumn() As TableSchema.TableColumn
            Get
                ' Index 30 is DataUltimaAlteracao, one before the final column.
                Return Schema.Columns(30)
            End Get
        End Property
        
        Public Shared ReadOnly Property ObservacoesAlteracaoColumn() As TableSchema.TableColumn
            Get
                ' Position 31 is the last column added, ObservacoesAlteracao, so the schema holds
                ' 32 columns numbered 0 through 31. A new column appended after it would take
                ' index 32 and need its own accessor here.
                Return Schema.Columns(31)
            End Get
        End Property
        
#End Region
        
#Region "Columns Struct"
        
        ''' <summary>
        ''' The structure is nested in Candidatura, so outside code writes
        ''' Candidatura.Columns.Fk_Aluno. Because the fields are Shared, no value of the structure
        ''' is needed to read them.
        ''' </summary>
        Public Structure Columns
            
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and every other
            ''' member here is Shared, so this field exists only to let the structure compile. It
            ''' holds no data and nothing here reads it.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' These strings are the database column names passed to GetColumnValue, SetColumnValue
            ''' and LoadByParam. Each must name the same column as the matching ColumnName in
            ''' GetTableSchema. That is why the field Pk_Candidatura carries "PK_Candidatura" and
            ''' the Fk_ fields carry FK_ names.
            ''' </summary>
            Public Shared Pk_Candidatura As String = "PK_Candidatura"
            
            ''' <summary>
            ''' These are Shared fields rather than constants, so an assignment to one anywhere in
            ''' the program changes the column that every property, constructor and query using it
            ''' refers to.
            ''' </summary>
            Public Shared Fk_Escola As String = "FK_Escola"
            
            Public Shared Fk_Aluno As String = "FK_Aluno"
            
            Public Shared Fk_Matricula As String = "FK_Matricula"
            
            Public Shared Fk_Ano As String = "FK_Ano"
            
            Public Shared Fk_Turma As String = "FK_Turma"
            
            Public Shared NomeTurma As String = "NomeTurma"
            
            Public Shared Repetente As String = "Repetente"
            
            Public Shared AnoLectivo As String = "AnoLectivo"
            
            ''' <summary>
            ''' Fk_Escalao maps to FK_Escalao. As with the other Fk_ fields, the property spelling
            ''' and the column spelling differ only in letter case.
            ''' </summary>
            Public Shared Fk_Escalao As String = "FK_Escalao"
            
            Public Shared ValorCapitacao As String = "ValorCapitacao"
            
            Public Shared NumeroElementosAgregado As String = "NumeroElementosAgregado"
            
            Public Shared MudouEscalaoManual As String = "MudouEscalaoManual"
            
            Public Shared FichaIncompleta As String = "FichaIncompleta"
            
            Public Shared AlunoNEE As String = "AlunoNEE"
            
            Public Shared EmprestimoLivros As String = "EmprestimoLivros"
            
            Public Shared SemLivros As String = "SemLivros"
            
            Public Shared Institucionalizado As String = "Institucionalizado"
            
            ''' <summary>
            ''' The field is spelled Rsi but the column is RSI. Use this field rather than typing
            ''' the column name, so the spelling lives in one place.
            ''' </summary>
            Public Shared Rsi As String = "RSI"
            
            Public Shared TemIrmaos As String = "TemIrmaos"
            
            Public Shared Observacoes As String = "Observacoes"
            
            ''' <summary>
            ''' The four audit names, CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, are spelled
            ''' identically in the property, the field and the database column.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            
            Public Shared CreatedBy As String = "CreatedBy"
            
            Public Shared ModifiedOn As String = "ModifiedOn"
            
            Public Shared ModifiedBy As String = "ModifiedBy"
            
            Public Shared NaoAtribuirAse As String = "NaoAtribuirAse"
            
            Public Shared EscAbonoFamilia As String = "EscAbonoFamilia"
            
            Public Shared MatriculaInovarAlunos As String = "MatriculaInovarAlunos"
            
            Public Shared MatriculaInovarProfissional As String = "MatriculaInovarProfissional"
            
            Public Shared MatriculaInovarEFA As String = "MatriculaInovarEFA"
            
            ''' <summary>
            ''' DataUltimaAlteracao has the same spelling in the field and in GetTableSchema, so the
            ''' date getter and setter resolve to that column.
            ''' </summary>
            Public Shared DataUltimaAlteracao As String = "DataUltimaAlteracao"
            
            ''' <summary>
            ''' This is the last field, matching the last column added in GetTableSchema. A new
            ''' column would need a field here as well as a schema entry and a typed accessor.
            ''' </summary>
            Public Shared ObservacoesAlteracao As String = "ObservacoesAlteracao"
            
        End Structure
        
#End Region
    End Class
End Namespace
