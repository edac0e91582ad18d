' Maps one row of the SE_Sinistro table, in the "dbo" schema of the "SubSonicProviderGallerex"
' provider, onto a SubSonic ActiveRecord object whose property getters and setters read and write
' the base class's column store by column name. The shared schema is built once, lazily. Every
' constructor calls it and so does the Schema property, and the Columns name table, the typed
' properties and the index-based column accessors all depend on the order and names it declares.
' Nullable columns get a pair of members: a typed property that turns null into a fixed
' placeholder, and an XML-ignored HasValue switch that reports or forces null. The shared Insert
' and Update routines fill a fresh instance from thirty or more parameters and save it under the
' name of the current web or thread identity. Related rows are reached either by loading child
' collections filtered on Pk_Sinistro or by fetching the referenced lookup records through the
' three flagged foreign keys.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Active record over the SE_Sinistro table of provider "SubSonicProviderGallerex", one instance
    ''' per row. XML serialization uses the XmlAttribute names on the properties, and the HasValue
    ''' properties are excluded from it.
    ''' </summary>
    <Serializable> _
    Public Class Sinistro
        Inherits ActiveRecord(Of Sinistro)
#Region " Constructors "
        ''' <summary>
        ''' Creates a blank record for insertion. It builds the schema, applies the base class
        ''' defaults and marks the instance new, so a later Save issues an insert rather than an
        ''' update.
        ''' </summary>
        Public Sub New()
            ' The shared schema must exist before defaults are applied or rows are loaded, because
            ' the base class resolves every column by name against it; each constructor therefore
            ' calls this first.
            SetSQLProps()
            InitSetDefaults()
            ' Only the blank-record constructors call MarkNew; the loading constructors leave the
            ' state set by the load, so their Save updates the row they read.
            MarkNew()
        End Sub

        ''' <summary>
        ''' An alternative to the parameterless constructor that skips SetDefaults entirely. With
        ''' True it calls ForceDefaults, which fills columns from their database defaults. With
        ''' False no default step runs at all, so columns stay unset until assigned; the instance is
        ''' still marked new in either case.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            ' The branch is the only difference from New(): SetDefaults is never called here,
            ' whatever the argument.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' A private indirection so that the three constructors that want standard defaults share
        ''' one call site for SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Builds the schema, applies defaults and then loads the row whose primary key equals
        ''' keyID. Loaded values overwrite the defaults, and no MarkNew is called, so the instance
        ''' represents the existing row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            ' Defaults are applied before the load, so any column the load does not fill keeps its
            ' default rather than staying unset.
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching an arbitrary column instead of the key. Pass a name from the
        ''' Columns structure so it matches the ColumnName declared in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared and idempotent in effect. It forwards to GetTableSchema, whose
        ''' IsSchemaInitialized guard makes every call after the first a cheap no-op, so calling it
        ''' from each constructor costs nothing after the first build.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' The shared column model for this table. It triggers the one-time build on first access,
        ''' so shared members such as CreateQuery and the column accessors work even before any
        ''' instance has been created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it near its end, so this
                ' check doubles as the lazy-initialisation trigger.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Declares every column of SE_Sinistro, in a fixed order, and publishes the result. The
        ''' order of the Add calls defines the positions read by the index-based accessors further
        ''' down, so inserting, removing or reordering a column here must be matched there.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guards the whole build so the table model is created and registered with the
            ' provider only while the base flag reports it uninitialised.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("SE_Sinistro", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The collection starts empty; the blocks below fill it one column at a time, and
                ' the position in which each block adds its column is its index.
                schema.Columns = New TableSchema.TableColumnCollection
                ' The owner schema is used when the provider qualifies the table name in the SQL
                ' it generates.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_Sinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Position 0, the primary key. Update and the per-row child-collection loaders
                ' identify the row by this value.
                colvarPk_Sinistro.ColumnName = "Pk_Sinistro"
                colvarPk_Sinistro.DataType = DbType.Int32
                ' MaxLength 0 is used for every non-string column in this table; only the
                ' AnsiString columns carry a real length limit.
                colvarPk_Sinistro.MaxLength = 0
                ' AutoIncrement marks the key as database-generated, which is why Insert takes no
                ' key parameter while Update requires one.
                colvarPk_Sinistro.AutoIncrement = True
                colvarPk_Sinistro.IsNullable = False
                colvarPk_Sinistro.IsPrimaryKey = True
                colvarPk_Sinistro.IsForeignKey = False
                colvarPk_Sinistro.IsReadOnly = False
                schema.Columns.Add(colvarPk_Sinistro)

                Dim colvarNumero As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Position 1. The column is non-nullable with a database default, and its property
                ' reads it as a plain Integer with no null handling.
                colvarNumero.ColumnName = "Numero"
                colvarNumero.DataType = DbType.Int32
                colvarNumero.MaxLength = 0
                colvarNumero.AutoIncrement = False
                colvarNumero.IsNullable = False
                colvarNumero.IsPrimaryKey = False
                colvarNumero.IsForeignKey = False
                colvarNumero.IsReadOnly = False
                ' "((0))" is the SQL Server default expression text for this column. The
                ' constructor taking True asks the base class to apply such database defaults.
                colvarNumero.DefaultSetting = "((0))"
                schema.Columns.Add(colvarNumero)

                Dim colvarDataHora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataHora.ColumnName = "DataHora"
                ' A required date with no database default, so an inserted row must be given a
                ' real DataHora value by the caller.
                colvarDataHora.DataType = DbType.DateTime
                colvarDataHora.MaxLength = 0
                colvarDataHora.AutoIncrement = False
                colvarDataHora.IsNullable = False
                colvarDataHora.IsPrimaryKey = False
                colvarDataHora.IsForeignKey = False
                colvarDataHora.IsReadOnly = False
                schema.Columns.Add(colvarDataHora)

                Dim colvarFk_SinistroLocalAcindente_Sinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The column name begins with a lowercase "fk". Every lookup by name must use this
                ' exact spelling, as the Columns structure and the foreign-key setter further down
                ' both do.
                colvarFk_SinistroLocalAcindente_Sinistro.ColumnName = "fk_SinistroLocalAcindente_Sinistro"
                colvarFk_SinistroLocalAcindente_Sinistro.DataType = DbType.Int32
                colvarFk_SinistroLocalAcindente_Sinistro.MaxLength = 0
                colvarFk_SinistroLocalAcindente_Sinistro.AutoIncrement = False
                ' Nullable in the table. Its typed property therefore reports null as 0, and the
                ' paired HasValue property is the way to see or restore the null.
                colvarFk_SinistroLocalAcindente_Sinistro.IsNullable = True
                colvarFk_SinistroLocalAcindente_Sinistro.IsPrimaryKey = False
                ' One of only three columns flagged as foreign keys, each paired with
                ' ForeignKeyTableName. The other columns named like keys (FK_Aluno, FK_Escola and
                ' so on) are declared as plain integers here.
                colvarFk_SinistroLocalAcindente_Sinistro.IsForeignKey = True
                colvarFk_SinistroLocalAcindente_Sinistro.IsReadOnly = False
                colvarFk_SinistroLocalAcindente_Sinistro.ForeignKeyTableName = "SE_SinistroLocalAcindente"
                schema.Columns.Add(colvarFk_SinistroLocalAcindente_Sinistro)

                Dim colvarFk_SinistroCausaAcidente_Sinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_SinistroCausaAcidente_Sinistro.ColumnName = "fk_SinistroCausaAcidente_Sinistro"
                colvarFk_SinistroCausaAcidente_Sinistro.DataType = DbType.Int32
                colvarFk_SinistroCausaAcidente_Sinistro.MaxLength = 0
                colvarFk_SinistroCausaAcidente_Sinistro.AutoIncrement = False
                colvarFk_SinistroCausaAcidente_Sinistro.IsNullable = True
                colvarFk_SinistroCausaAcidente_Sinistro.IsPrimaryKey = False
                colvarFk_SinistroCausaAcidente_Sinistro.IsForeignKey = True
                colvarFk_SinistroCausaAcidente_Sinistro.IsReadOnly = False
                colvarFk_SinistroCausaAcidente_Sinistro.ForeignKeyTableName = "SE_SinistroCausaAcidente"
                schema.Columns.Add(colvarFk_SinistroCausaAcidente_Sinistro)

                Dim colvarDescricaoSinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoSinistro.ColumnName = "DescricaoSinistro"
                ' AnsiString maps to a non-Unicode string type; the 2000-character MaxLength is
                ' the declared width for this description text.
                colvarDescricaoSinistro.DataType = DbType.AnsiString
                colvarDescricaoSinistro.MaxLength = 2000
                colvarDescricaoSinistro.AutoIncrement = False
                ' Non-nullable text with no default, so inserts need a non-null DescricaoSinistro.
                colvarDescricaoSinistro.IsNullable = False
                colvarDescricaoSinistro.IsPrimaryKey = False
                colvarDescricaoSinistro.IsForeignKey = False
                colvarDescricaoSinistro.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoSinistro)

                Dim colvarParecerEstabelecimentoEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarParecerEstabelecimentoEnsino.ColumnName = "ParecerEstabelecimentoEnsino"
                colvarParecerEstabelecimentoEnsino.DataType = DbType.AnsiString
                ' Same 2000-character non-Unicode, non-nullable shape as DescricaoSinistro.
                colvarParecerEstabelecimentoEnsino.MaxLength = 2000
                colvarParecerEstabelecimentoEnsino.AutoIncrement = False
                colvarParecerEstabelecimentoEnsino.IsNullable = False
                colvarParecerEstabelecimentoEnsino.IsPrimaryKey = False
                colvarParecerEstabelecimentoEnsino.IsForeignKey = False
                colvarParecerEstabelecimentoEnsino.IsReadOnly = False
                schema.Columns.Add(colvarParecerEstabelecimentoEnsino)

                Dim colvarFk_SinistroLocalizacaoLesao_Sinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_SinistroLocalizacaoLesao_Sinistro.ColumnName = "fk_SinistroLocalizacaoLesao_Sinistro"
                colvarFk_SinistroLocalizacaoLesao_Sinistro.DataType = DbType.Int32
                colvarFk_SinistroLocalizacaoLesao_Sinistro.MaxLength = 0
                colvarFk_SinistroLocalizacaoLesao_Sinistro.AutoIncrement = False
                colvarFk_SinistroLocalizacaoLesao_Sinistro.IsNullable = True
                colvarFk_SinistroLocalizacaoLesao_Sinistro.IsPrimaryKey = False
                colvarFk_SinistroLocalizacaoLesao_Sinistro.IsForeignKey = True
                colvarFk_SinistroLocalizacaoLesao_Sinistro.IsReadOnly = False
                ' Third and last flagged foreign key; it references SE_SinistroLocalizacaoLesao,
                ' which the SinistroLocalizacaoLesao navigation property reads.
                colvarFk_SinistroLocalizacaoLesao_Sinistro.ForeignKeyTableName = "SE_SinistroLocalizacaoLesao"
                schema.Columns.Add(colvarFk_SinistroLocalizacaoLesao_Sinistro)

                Dim colvarHospital As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarHospital.ColumnName = "Hospital"
                colvarHospital.DataType = DbType.AnsiString
                ' Declared with a 200-character non-Unicode limit and not nullable.
                colvarHospital.MaxLength = 200
                colvarHospital.AutoIncrement = False
                colvarHospital.IsNullable = False
                colvarHospital.IsPrimaryKey = False
                colvarHospital.IsForeignKey = False
                colvarHospital.IsReadOnly = False
                schema.Columns.Add(colvarHospital)

                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Upper-case "FK_" prefix in the database name; the Columns entry keeps that
                ' casing while the property is named Fk_Aluno.
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                ' Non-nullable with default 0 and not flagged as a foreign key, so its property is
                ' a plain Integer without a HasValue companion.
                colvarFk_Aluno.IsNullable = False
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                colvarFk_Aluno.DefaultSetting = "((0))"
                schema.Columns.Add(colvarFk_Aluno)

                Dim colvarAtropelamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAtropelamento.ColumnName = "Atropelamento"
                ' Boolean maps to a bit column; the "((0))" default means false when database
                ' defaults are applied.
                colvarAtropelamento.DataType = DbType.Boolean
                colvarAtropelamento.MaxLength = 0
                colvarAtropelamento.AutoIncrement = False
                colvarAtropelamento.IsNullable = False
                colvarAtropelamento.IsPrimaryKey = False
                colvarAtropelamento.IsForeignKey = False
                colvarAtropelamento.IsReadOnly = False
                colvarAtropelamento.DefaultSetting = "((0))"
                schema.Columns.Add(colvarAtropelamento)

                Dim colvarProcessoConcluido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarProcessoConcluido.ColumnName = "ProcessoConcluido"
                ' Unlike Atropelamento this flag has no database default, though it is equally
                ' non-nullable.
                colvarProcessoConcluido.DataType = DbType.Boolean
                colvarProcessoConcluido.MaxLength = 0
                colvarProcessoConcluido.AutoIncrement = False
                colvarProcessoConcluido.IsNullable = False
                colvarProcessoConcluido.IsPrimaryKey = False
                colvarProcessoConcluido.IsForeignKey = False
                colvarProcessoConcluido.IsReadOnly = False
                schema.Columns.Add(colvarProcessoConcluido)

                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAno.ColumnName = "Ano"
                ' Stored as text of up to 50 characters and nullable, distinct from the integer
                ' AnoLectivo column declared later.
                colvarAno.DataType = DbType.AnsiString
                colvarAno.MaxLength = 50
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schema.Columns.Add(colvarAno)

                Dim colvarTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTurma.ColumnName = "Turma"
                colvarTurma.DataType = DbType.AnsiString
                colvarTurma.MaxLength = 100
                colvarTurma.AutoIncrement = False
                ' Free-text class name, 100 characters and required; the separate integer FK_Turma
                ' column declared later is a different field.
                colvarTurma.IsNullable = False
                colvarTurma.IsPrimaryKey = False
                colvarTurma.IsForeignKey = False
                colvarTurma.IsReadOnly = False
                schema.Columns.Add(colvarTurma)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                ' "(getdate())" is the SQL Server current-date default expression used for both
                ' CreatedOn and ModifiedOn.
                colvarCreatedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                ' Non-nullable like CreatedOn, with the same getdate default.
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                colvarModifiedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                ' The two user-name audit columns are nullable strings of up to 255 characters,
                ' unlike the two date audit columns.
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarFk_Coordenador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Column name "Fk_Coordenador" uses yet another casing; the Columns entry repeats
                ' it exactly.
                colvarFk_Coordenador.ColumnName = "Fk_Coordenador"
                colvarFk_Coordenador.DataType = DbType.Int32
                colvarFk_Coordenador.MaxLength = 0
                colvarFk_Coordenador.AutoIncrement = False
                colvarFk_Coordenador.IsNullable = True
                colvarFk_Coordenador.IsPrimaryKey = False
                colvarFk_Coordenador.IsForeignKey = False
                colvarFk_Coordenador.IsReadOnly = False
                schema.Columns.Add(colvarFk_Coordenador)

                Dim colvarDataEncerramento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataEncerramento.ColumnName = "DataEncerramento"
                colvarDataEncerramento.DataType = DbType.DateTime
                colvarDataEncerramento.MaxLength = 0
                colvarDataEncerramento.AutoIncrement = False
                ' Nullable date. Its typed property maps null to 1 January 1900 rather than to
                ' DateTime.MinValue.
                colvarDataEncerramento.IsNullable = True
                colvarDataEncerramento.IsPrimaryKey = False
                colvarDataEncerramento.IsForeignKey = False
                colvarDataEncerramento.IsReadOnly = False
                schema.Columns.Add(colvarDataEncerramento)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schema.Columns.Add(colvarFk_Escola)

                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable integer, so the property reports 0 for null and AnoLectivoHasValue
                ' tells the two apart.
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarFk_TipoEncaminhamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_TipoEncaminhamento.ColumnName = "FK_TipoEncaminhamento"
                colvarFk_TipoEncaminhamento.DataType = DbType.Int32
                colvarFk_TipoEncaminhamento.MaxLength = 0
                colvarFk_TipoEncaminhamento.AutoIncrement = False
                colvarFk_TipoEncaminhamento.IsNullable = True
                colvarFk_TipoEncaminhamento.IsPrimaryKey = False
                colvarFk_TipoEncaminhamento.IsForeignKey = False
                colvarFk_TipoEncaminhamento.IsReadOnly = False
                schema.Columns.Add(colvarFk_TipoEncaminhamento)

                Dim colvarDanosATerceiros As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDanosATerceiros.ColumnName = "DanosATerceiros"
                ' Nullable bit, unlike Atropelamento and ProcessoConcluido; its property maps null
                ' to False.
                colvarDanosATerceiros.DataType = DbType.Boolean
                colvarDanosATerceiros.MaxLength = 0
                colvarDanosATerceiros.AutoIncrement = False
                colvarDanosATerceiros.IsNullable = True
                colvarDanosATerceiros.IsPrimaryKey = False
                colvarDanosATerceiros.IsForeignKey = False
                colvarDanosATerceiros.IsReadOnly = False
                schema.Columns.Add(colvarDanosATerceiros)

                Dim colvarFk_AnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
                colvarFk_AnoEscolar.DataType = DbType.Int32
                colvarFk_AnoEscolar.MaxLength = 0
                colvarFk_AnoEscolar.AutoIncrement = False
                colvarFk_AnoEscolar.IsNullable = True
                colvarFk_AnoEscolar.IsPrimaryKey = False
                colvarFk_AnoEscolar.IsForeignKey = False
                colvarFk_AnoEscolar.IsReadOnly = False
                schema.Columns.Add(colvarFk_AnoEscolar)

                Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Turma.ColumnName = "FK_Turma"
                colvarFk_Turma.DataType = DbType.Int32
                colvarFk_Turma.MaxLength = 0
                colvarFk_Turma.AutoIncrement = False
                colvarFk_Turma.IsNullable = True
                colvarFk_Turma.IsPrimaryKey = False
                colvarFk_Turma.IsForeignKey = False
                colvarFk_Turma.IsReadOnly = False
                schema.Columns.Add(colvarFk_Turma)

                Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable integer with no foreign-key flag, read through the same 0-for-null
                ' pattern as the other nullable integers.
                colvarFk_Matricula.ColumnName = "FK_Matricula"
                colvarFk_Matricula.DataType = DbType.Int32
                colvarFk_Matricula.MaxLength = 0
                colvarFk_Matricula.AutoIncrement = False
                colvarFk_Matricula.IsNullable = True
                colvarFk_Matricula.IsPrimaryKey = False
                colvarFk_Matricula.IsForeignKey = False
                colvarFk_Matricula.IsReadOnly = False
                schema.Columns.Add(colvarFk_Matricula)

                Dim colvarMatriculaInovarAlunos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMatriculaInovarAlunos.ColumnName = "MatriculaInovarAlunos"
                ' The three MatriculaInovar* flags are nullable bits, each read as False when null
                ' and paired with a HasValue switch.
                colvarMatriculaInovarAlunos.DataType = DbType.Boolean
                colvarMatriculaInovarAlunos.MaxLength = 0
                colvarMatriculaInovarAlunos.AutoIncrement = False
                colvarMatriculaInovarAlunos.IsNullable = True
                colvarMatriculaInovarAlunos.IsPrimaryKey = False
                colvarMatriculaInovarAlunos.IsForeignKey = False
                colvarMatriculaInovarAlunos.IsReadOnly = False
                schema.Columns.Add(colvarMatriculaInovarAlunos)

                Dim colvarMatriculaInovarProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMatriculaInovarProfissional.ColumnName = "MatriculaInovarProfissional"
                colvarMatriculaInovarProfissional.DataType = DbType.Boolean
                colvarMatriculaInovarProfissional.MaxLength = 0
                colvarMatriculaInovarProfissional.AutoIncrement = False
                colvarMatriculaInovarProfissional.IsNullable = True
                colvarMatriculaInovarProfissional.IsPrimaryKey = False
                colvarMatriculaInovarProfissional.IsForeignKey = False
                colvarMatriculaInovarProfissional.IsReadOnly = False
                schema.Columns.Add(colvarMatriculaInovarProfissional)

                Dim colvarMatriculaInovarEFA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMatriculaInovarEFA.ColumnName = "MatriculaInovarEFA"
                colvarMatriculaInovarEFA.DataType = DbType.Boolean
                colvarMatriculaInovarEFA.MaxLength = 0
                colvarMatriculaInovarEFA.AutoIncrement = False
                colvarMatriculaInovarEFA.IsNullable = True
                colvarMatriculaInovarEFA.IsPrimaryKey = False
                colvarMatriculaInovarEFA.IsForeignKey = False
                colvarMatriculaInovarEFA.IsReadOnly = False
                schema.Columns.Add(colvarMatriculaInovarEFA)

                Dim colvarN_Benef As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Last column at position 30, with an upper-case database name "N_BENEF"; the
                ' property and the XML attribute spell it N_Benef.
                colvarN_Benef.ColumnName = "N_BENEF"
                colvarN_Benef.DataType = DbType.AnsiString
                colvarN_Benef.MaxLength = 20
                colvarN_Benef.AutoIncrement = False
                colvarN_Benef.IsNullable = True
                colvarN_Benef.IsPrimaryKey = False
                colvarN_Benef.IsForeignKey = False
                colvarN_Benef.IsReadOnly = False
                schema.Columns.Add(colvarN_Benef)

                ' Publishing BaseSchema is what lets the Schema property stop rebuilding. It is
                ' assigned only after every column has been added, so readers never see a partial
                ' list.
                BaseSchema = schema
                'register this schema with the service so that other relations can get to it
                DataService.Providers("SubSonicProviderGallerex").AddSchema("SE_Sinistro", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a SubSonic Query bound to this table's schema, for building ad hoc selects and
        ''' filters outside the instance API.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Name table for the columns. Every typed property, HasValue switch and child-collection
        ''' filter looks values up through these strings, so each must equal the ColumnName given in
        ''' GetTableSchema, including its casing.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_Sinistro As String = "Pk_Sinistro"
            Public Shared Numero As String = "Numero"
            Public Shared DataHora As String = "DataHora"
            ''' <summary>
            ''' The value keeps the lowercase "fk" of the database column although the member name
            ''' is capitalised.
            ''' </summary>
            Public Shared Fk_SinistroLocalAcindente_Sinistro As String = "fk_SinistroLocalAcindente_Sinistro"
            Public Shared Fk_SinistroCausaAcidente_Sinistro As String = "fk_SinistroCausaAcidente_Sinistro"
            Public Shared DescricaoSinistro As String = "DescricaoSinistro"
            Public Shared ParecerEstabelecimentoEnsino As String = "ParecerEstabelecimentoEnsino"
            Public Shared Fk_SinistroLocalizacaoLesao_Sinistro As String = "fk_SinistroLocalizacaoLesao_Sinistro"
            Public Shared Hospital As String = "Hospital"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Atropelamento As String = "Atropelamento"
            Public Shared ProcessoConcluido As String = "ProcessoConcluido"
            Public Shared Ano As String = "Ano"
            Public Shared Turma As String = "Turma"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_Coordenador As String = "Fk_Coordenador"
            Public Shared DataEncerramento As String = "DataEncerramento"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared Fk_TipoEncaminhamento As String = "FK_TipoEncaminhamento"
            Public Shared DanosATerceiros As String = "DanosATerceiros"
            Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Fk_Matricula As String = "FK_Matricula"
            Public Shared MatriculaInovarAlunos As String = "MatriculaInovarAlunos"
            Public Shared MatriculaInovarProfissional As String = "MatriculaInovarProfissional"
            Public Shared MatriculaInovarEFA As String = "MatriculaInovarEFA"
            ''' <summary>
            ''' Maps the member N_Benef to the database spelling "N_BENEF".
            ''' </summary>
            Public Shared N_Benef As String = "N_BENEF"
        End Structure
#End Region

#Region "Properties"
        ''' <summary>
        ''' The key property. Update writes it onto a fresh instance so the save targets the
        ''' existing row; the child-collection loaders filter on it.
        ''' </summary>
        <XmlAttribute("Pk_Sinistro")> _
        Public Property Pk_Sinistro() As Integer
            Get
                ' Read with a non-nullable type because the key column is declared non-nullable;
                ' most other non-nullable columns follow the same pattern.
                Return GetColumnValue(Of Integer)(Columns.Pk_Sinistro)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Sinistro, value)
            End Set
        End Property
        
        <XmlAttribute("Numero")> _
        Public Property Numero() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Numero)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Numero, value)
            End Set
        End Property
        
        <XmlAttribute("DataHora")> _
        Public Property DataHora() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.DataHora)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataHora, value)
            End Set
        End Property
        
        ''' <summary>
        ''' The XML attribute name is capitalised while the column name it stores under starts with
        ''' lowercase "fk".
        ''' </summary>
        <XmlAttribute("Fk_SinistroLocalAcindente_Sinistro")> _
        Public Property Fk_SinistroLocalAcindente_Sinistro() As Integer
            Get
                ' Read as a Nullable so a null column does not fail conversion; the next line
                ' collapses null to 0.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroLocalAcindente_Sinistro)
                ' Null becomes 0, so a caller cannot distinguish "no location" from a stored 0
                ' here. For example, a null column reads 0, and a stored 5 reads 5. Use the
                ' HasValue property to tell the cases apart.
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                ' The setter always writes a concrete integer, so assigning through it can never
                ' restore null; only HasValue = False can.
                SetColumnValue(Columns.Fk_SinistroLocalAcindente_Sinistro, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Null-state switch for the column above, hidden from XML serialisation so only the typed
        ''' value is emitted.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_SinistroLocalAcindente_SinistroHasValue() As Boolean
            Get
                ' True exactly when the stored value is non-null, regardless of whether that value
                ' is 0.
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroLocalAcindente_Sinistro) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' The current value is captured first so the True branch can tell whether a value
                ' already exists and must be kept.
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroLocalAcindente_Sinistro)

                ' False always clears the column to null.
                If (Not value) Then
                    SetColumnValue(Columns.Fk_SinistroLocalAcindente_Sinistro, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_SinistroLocalAcindente_Sinistro, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same nullable pattern: null reads as 0, the setter stores any integer and the HasValue
        ''' twin controls null.
        ''' </summary>
        <XmlAttribute("Fk_SinistroCausaAcidente_Sinistro")> _
        Public Property Fk_SinistroCausaAcidente_Sinistro() As Integer
            Get
                ' The navigation property SinistroCausaAcidente passes this getter's result to
                ' FetchByID, so a null here becomes a lookup of ID 0.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroCausaAcidente_Sinistro)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_SinistroCausaAcidente_Sinistro, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Reports and controls null for the cause column; setting True on a null value inserts 0
        ''' as a placeholder.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_SinistroCausaAcidente_SinistroHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroCausaAcidente_Sinistro) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroCausaAcidente_Sinistro)

                ' Assigning False writes Nothing, which stores null in the column.
                If (Not value) Then
                    SetColumnValue(Columns.Fk_SinistroCausaAcidente_Sinistro, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_SinistroCausaAcidente_Sinistro, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string pass-through with no trimming or length check; the 2000-character limit in
        ''' the schema is not enforced here.
        ''' </summary>
        <XmlAttribute("DescricaoSinistro")> _
        Public Property DescricaoSinistro() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoSinistro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoSinistro, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string pass-through, mirroring DescricaoSinistro.
        ''' </summary>
        <XmlAttribute("ParecerEstabelecimentoEnsino")> _
        Public Property ParecerEstabelecimentoEnsino() As String
            Get
                Return GetColumnValue(Of String)(Columns.ParecerEstabelecimentoEnsino)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ParecerEstabelecimentoEnsino, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Null reads as 0. This value feeds the SinistroLocalizacaoLesao navigation lookup.
        ''' </summary>
        <XmlAttribute("Fk_SinistroLocalizacaoLesao_Sinistro")> _
        Public Property Fk_SinistroLocalizacaoLesao_Sinistro() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroLocalizacaoLesao_Sinistro)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_SinistroLocalizacaoLesao_Sinistro, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Controls null for the lesion-location column through the same keep, clear or seed-with-0
        ''' rules as the other switches.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_SinistroLocalizacaoLesao_SinistroHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroLocalizacaoLesao_Sinistro) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SinistroLocalizacaoLesao_Sinistro)

                If (Not value) Then
                    SetColumnValue(Columns.Fk_SinistroLocalizacaoLesao_Sinistro, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_SinistroLocalizacaoLesao_Sinistro, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Direct string mapping; Nothing is passed through to the column store as given.
        ''' </summary>
        <XmlAttribute("Hospital")> _
        Public Property Hospital() As String
            Get
                Return GetColumnValue(Of String)(Columns.Hospital)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Hospital, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Non-nullable integer with no HasValue companion. A record built with defaults relies on
        ''' whatever SetDefaults assigns, and a row loaded from the database carries at least the 0
        ''' default.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Non-nullable flag read directly as Boolean.
        ''' </summary>
        <XmlAttribute("Atropelamento")> _
        Public Property Atropelamento() As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Atropelamento)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Atropelamento, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Non-nullable flag with no database default.
        ''' </summary>
        <XmlAttribute("ProcessoConcluido")> _
        Public Property ProcessoConcluido() As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ProcessoConcluido)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ProcessoConcluido, value)
            End Set
        End Property
        
        ''' <summary>
        ''' String property for the nullable text Ano column; there is no HasValue twin, so null
        ''' simply reads as Nothing.
        ''' </summary>
        <XmlAttribute("Ano")> _
        Public Property Ano() As String
            Get
                Return GetColumnValue(Of String)(Columns.Ano)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Text class name, separate from the integer Fk_Turma property below.
        ''' </summary>
        <XmlAttribute("Turma")> _
        Public Property Turma() As String
            Get
                Return GetColumnValue(Of String)(Columns.Turma)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Turma, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Exposed for reading and writing like any column; Insert and Update assign it from their
        ''' parameters.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable audit string read and written directly; null reads as Nothing.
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
        ''' Nullable integer read as 0 when null, with Fk_CoordenadorHasValue controlling the null.
        ''' </summary>
        <XmlAttribute("Fk_Coordenador")> _
        Public Property Fk_Coordenador() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Coordenador)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Coordenador, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Setting True seeds 0 only when the column is null; setting False always clears it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_CoordenadorHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Coordenador) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Coordenador)

                If (Not value) Then
                    SetColumnValue(Columns.Fk_Coordenador, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_Coordenador, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable date whose getter substitutes a placeholder for null.
        ''' </summary>
        <XmlAttribute("DataEncerramento")> _
        Public Property DataEncerramento() As DateTime
            Get
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEncerramento)
                ' A null closing date reads as 1 January 1900. For example, an open record with a
                ' null column returns 1900-01-01, so callers comparing dates must treat that value
                ' as "not set" or check DataEncerramentoHasValue.
                Return If((result Is Nothing), New DateTime(1900, 1, 1), result)
            End Get
            Set(ByVal value As DateTime)
                ' Any date written here, including 1 January 1900, is stored as a real value
                ' rather than null.
                SetColumnValue(Columns.DataEncerramento, value)
            End Set
        End Property
        
        ''' <summary>
        ''' The only date switch in the class; it uses the same 1900 placeholder as the getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataEncerramentoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEncerramento) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEncerramento)

                If (Not value) Then
                    SetColumnValue(Columns.DataEncerramento, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    ' True on a null column stores 1 January 1900, matching what the getter
                    ' already reported, so the visible value does not change while HasValue flips
                    ' to True.
                    SetColumnValue(Columns.DataEncerramento, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable integer, not flagged as a foreign key in the schema; null reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)

                If (Not value) Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer year column, distinct from the text Ano; null reads as 0.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)

                If (Not value) Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable integer read as 0 when null, with a HasValue twin.
        ''' </summary>
        <XmlAttribute("Fk_TipoEncaminhamento")> _
        Public Property Fk_TipoEncaminhamento() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEncaminhamento)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoEncaminhamento, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_TipoEncaminhamentoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEncaminhamento) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEncaminhamento)

                If (Not value) Then
                    SetColumnValue(Columns.Fk_TipoEncaminhamento, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_TipoEncaminhamento, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable flag; null reads as False, the same as a stored false.
        ''' </summary>
        <XmlAttribute("DanosATerceiros")> _
        Public Property DanosATerceiros() As Boolean
            Get
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DanosATerceiros)
                ' False stands in for null, so DanosATerceirosHasValue is the only way to know
                ' whether the flag was ever set.
                Return If((result Is Nothing), False, result)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.DanosATerceiros, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property DanosATerceirosHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.DanosATerceiros) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' Read as a Nullable Boolean so the True branch can detect null without a
                ' conversion error.
                Dim testObject = GetColumnValue(Of Nullable(Of Boolean))(Columns.DanosATerceiros)

                If (Not value) Then
                    SetColumnValue(Columns.DanosATerceiros, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    ' For Boolean columns the seeded placeholder is False rather than 0.
                    SetColumnValue(Columns.DanosATerceiros, False)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable integer read as 0 when null.
        ''' </summary>
        <XmlAttribute("Fk_AnoEscolar")> _
        Public Property Fk_AnoEscolar() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnoEscolar, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_AnoEscolarHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnoEscolar)

                If (Not value) Then
                    SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_AnoEscolar, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer class key, read as 0 when null, separate from the text Turma property.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)

                If (Not value) Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable integer read as 0 when null, with the usual HasValue twin.
        ''' </summary>
        <XmlAttribute("Fk_Matricula")> _
        Public Property Fk_Matricula() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Matricula, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_MatriculaHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)

                If (Not value) Then
                    SetColumnValue(Columns.Fk_Matricula, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.Fk_Matricula, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable flag read as False when null.
        ''' </summary>
        <XmlAttribute("MatriculaInovarAlunos")> _
        Public Property MatriculaInovarAlunos() As Boolean
            Get
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarAlunos)
                Return If((result Is Nothing), False, result)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.MatriculaInovarAlunos, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MatriculaInovarAlunosHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarAlunos) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarAlunos)

                If (Not value) Then
                    SetColumnValue(Columns.MatriculaInovarAlunos, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.MatriculaInovarAlunos, False)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable flag read as False when null; it follows the same pattern as the other two
        ''' MatriculaInovar flags.
        ''' </summary>
        <XmlAttribute("MatriculaInovarProfissional")> _
        Public Property MatriculaInovarProfissional() As Boolean
            Get
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarProfissional)
                Return If((result Is Nothing), False, result)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.MatriculaInovarProfissional, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MatriculaInovarProfissionalHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarProfissional) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarProfissional)

                If (Not value) Then
                    SetColumnValue(Columns.MatriculaInovarProfissional, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.MatriculaInovarProfissional, False)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable flag read as False when null.
        ''' </summary>
        <XmlAttribute("MatriculaInovarEFA")> _
        Public Property MatriculaInovarEFA() As Boolean
            Get
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarEFA)
                Return If((result Is Nothing), False, result)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.MatriculaInovarEFA, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MatriculaInovarEFAHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarEFA) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim testObject = GetColumnValue(Of Nullable(Of Boolean))(Columns.MatriculaInovarEFA)

                If (Not value) Then
                    ' False clears this flag to null; True seeds False only if it was null.
                    SetColumnValue(Columns.MatriculaInovarEFA, Nothing)
                ElseIf (value And testObject Is Nothing) Then
                    SetColumnValue(Columns.MatriculaInovarEFA, False)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The XML attribute is "N_Benef" while the stored column is "N_BENEF"; the property reads
        ''' through the Columns entry that carries the database casing.
        ''' </summary>
        <XmlAttribute("N_Benef")> _
        Public Property N_Benef() As String
            Get
                Return GetColumnValue(Of String)(Columns.N_Benef)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.N_Benef, value)
            End Set
        End Property
        
#End Region


#Region "ForeignKey Properties"

        ''' <summary>
        ''' Runs a fresh query on every call, loading the detail rows whose Sinistro key column
        ''' equals this record's Pk_Sinistro; nothing is cached on the instance.
        ''' </summary>
        Public Function SinistroAtropelamentoDetalhes() As SinistroAtropelamentoDetalheCollection
            ' Where adds the equality filter and Load executes it, returning the populated
            ' collection; with no matching rows the collection is empty.
            Return New SinistroAtropelamentoDetalheCollection().Where(SinistroAtropelamentoDetalhe.Columns.Fk_SinistroAtropelamentoDetalhes_Sinistro, Pk_Sinistro).Load()
        End Function


        ''' <summary>
        ''' Same per-call filtered load as above, for the normal-accident detail table.
        ''' </summary>
        Public Function SinistroNormalDetalhes() As SinistroNormalDetalheCollection
            Return New SinistroNormalDetalheCollection().Where(SinistroNormalDetalhe.Columns.Fk_SinistroNormalDetalhes_Sinistro, Pk_Sinistro).Load()
        End Function

        ''' <summary>
        ''' Same filtered load for the requisition rows that point at this record through their
        ''' Sinistro key.
        ''' </summary>
        Public Function RequisicaoPorSinistroRecords() As RequisicaoPorSinistroCollection
            Return New RequisicaoPorSinistroCollection().Where(RequisicaoPorSinistro.Columns.Fk_RequisicaoPorSinistro_Sinistro, Pk_Sinistro).Load()
        End Function
        ''' <summary>
        ''' Navigation to the referenced cause record through the flagged foreign key
        ''' fk_SinistroCausaAcidente_Sinistro.
        ''' </summary>
        Public Property SinistroCausaAcidente As SinistroCausaAcidente
            Get
                ' Fetches on every read using the typed getter, so when the column is null the
                ' fetch is made with ID 0.
                Return ReadOnlyRecord(Of SinistroCausaAcidente).FetchByID(Me.Fk_SinistroCausaAcidente_Sinistro)
            End Get
            Set(value As SinistroCausaAcidente)
                ' Writes the related record's key into the column by its literal name, which
                ' equals Columns.Fk_SinistroCausaAcidente_Sinistro. A Nothing value raises
                ' NullReferenceException on the member access, and there is no way to clear the
                ' link through this setter.
                SetColumnValue("fk_SinistroCausaAcidente_Sinistro", value.Pk_SinistroCausaAcidente)
            End Set
        End Property

        ''' <summary>
        ''' Navigation to the referenced lesion-location record; it is read and written the same way
        ''' as SinistroCausaAcidente.
        ''' </summary>
        Public Property SinistroLocalizacaoLesao As SinistroLocalizacaoLesao
            Get
                ' A null foreign key reaches FetchByID as 0 through the typed getter.
                Return ReadOnlyRecord(Of SinistroLocalizacaoLesao).FetchByID(Me.Fk_SinistroLocalizacaoLesao_Sinistro)
            End Get
            Set(value As SinistroLocalizacaoLesao)
                ' Copies the related record's primary key into the column; value must not be
                ' Nothing.
                SetColumnValue("fk_SinistroLocalizacaoLesao_Sinistro", value.Pk_SinistroLocalizacaoLesao)
            End Set
        End Property

        ''' <summary>
        ''' Navigation to the referenced accident-location record through the first flagged foreign
        ''' key.
        ''' </summary>
        Public Property SinistroLocalAcindente As SinistroLocalAcindente
            Get
                Return ReadOnlyRecord(Of SinistroLocalAcindente).FetchByID(Me.Fk_SinistroLocalAcindente_Sinistro)
            End Get
            Set(value As SinistroLocalAcindente)
                ' Stores the related key under the lowercase column name used throughout the
                ' class.
                SetColumnValue("fk_SinistroLocalAcindente_Sinistro", value.Pk_SinistroLocalAcindente)
            End Set
        End Property

#End Region

#Region "Methods"
        ''' <summary>
        ''' Creates and saves a new row in one call. The key is omitted because the database
        ''' generates it. All other columns are parameters, in schema order, and are assigned
        ''' through the typed setters.
        ''' </summary>
        Public Shared Sub Insert(ByVal varNumero As Integer, ByVal varDataHora As DateTime, ByVal varFk_SinistroLocalAcindente_Sinistro As Integer, ByVal varFk_SinistroCausaAcidente_Sinistro As Integer, ByVal varDescricaoSinistro As String, ByVal varParecerEstabelecimentoEnsino As String, ByVal varFk_SinistroLocalizacaoLesao_Sinistro As Integer, ByVal varHospital As String, ByVal varFk_Aluno As Integer, ByVal varAtropelamento As Boolean, ByVal varProcessoConcluido As Boolean, ByVal varAno As String, ByVal varTurma As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varFk_Coordenador As Integer, ByVal varDataEncerramento As DateTime, ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_TipoEncaminhamento As Integer, ByVal varDanosATerceiros As Boolean, ByVal varFk_AnoEscolar As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Matricula As Integer, ByVal varMatriculaInovarAlunos As Boolean, ByVal varMatriculaInovarProfissional As Boolean, ByVal varMatriculaInovarEFA As Boolean, ByVal varN_Benef As String)
            ' The parameterless constructor applies defaults and marks the item new, so the Save
            ' below inserts.
            Dim item As New Sinistro()

            item.Numero = varNumero

            item.DataHora = varDataHora

            ' Assigning through the Integer setter stores the number as given, so Insert never
            ' leaves this or any other nullable integer column null; passing 0 stores 0, not null.
            item.Fk_SinistroLocalAcindente_Sinistro = varFk_SinistroLocalAcindente_Sinistro

            item.Fk_SinistroCausaAcidente_Sinistro = varFk_SinistroCausaAcidente_Sinistro

            item.DescricaoSinistro = varDescricaoSinistro

            item.ParecerEstabelecimentoEnsino = varParecerEstabelecimentoEnsino

            item.Fk_SinistroLocalizacaoLesao_Sinistro = varFk_SinistroLocalizacaoLesao_Sinistro

            item.Hospital = varHospital

            item.Fk_Aluno = varFk_Aluno

            item.Atropelamento = varAtropelamento

            item.ProcessoConcluido = varProcessoConcluido

            item.Ano = varAno

            item.Turma = varTurma

            ' Both audit dates are taken from the caller's arguments and assigned like any other
            ' column.
            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            item.Fk_Coordenador = varFk_Coordenador

            ' The date is always stored, so a caller wanting "not closed" must pass a value and
            ' later clear it with DataEncerramentoHasValue, or accept the stored date.
            item.DataEncerramento = varDataEncerramento

            item.Fk_Escola = varFk_Escola

            item.AnoLectivo = varAnoLectivo

            item.Fk_TipoEncaminhamento = varFk_TipoEncaminhamento

            ' The nullable flags are likewise always written as True or False; Insert offers no
            ' way to leave them null.
            item.DanosATerceiros = varDanosATerceiros

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Fk_Turma = varFk_Turma

            item.Fk_Matricula = varFk_Matricula

            item.MatriculaInovarAlunos = varMatriculaInovarAlunos

            item.MatriculaInovarProfissional = varMatriculaInovarProfissional

            item.MatriculaInovarEFA = varMatriculaInovarEFA

            item.N_Benef = varN_Benef

            ' Inside a web request the request user's identity name is passed to Save; outside
            ' one, the thread's current principal is used instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' This branch runs when no web context exists, for example in a service or a test
                ' harness, and uses the thread principal's identity name.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row in one call without reading it first. A fresh instance is
        ''' filled with every column, including the key, flagged as not new and saved, so columns
        ''' the caller does not mean to change must still be passed with their current values.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Sinistro As Integer, ByVal varNumero As Integer, ByVal varDataHora As DateTime, ByVal varFk_SinistroLocalAcindente_Sinistro As Integer, ByVal varFk_SinistroCausaAcidente_Sinistro As Integer, ByVal varDescricaoSinistro As String, ByVal varParecerEstabelecimentoEnsino As String, ByVal varFk_SinistroLocalizacaoLesao_Sinistro As Integer, ByVal varHospital As String, ByVal varFk_Aluno As Integer, ByVal varAtropelamento As Boolean, ByVal varProcessoConcluido As Boolean, ByVal varAno As String, ByVal varTurma As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varFk_Coordenador As Integer, ByVal varDataEncerramento As DateTime, ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_TipoEncaminhamento As Integer, ByVal varDanosATerceiros As Boolean, ByVal varFk_AnoEscolar As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Matricula As Integer, ByVal varMatriculaInovarAlunos As Boolean, ByVal varMatriculaInovarProfissional As Boolean, ByVal varMatriculaInovarEFA As Boolean, ByVal varN_Benef As String)
            ' The constructor marks the item new and applies defaults, and every column is then
            ' assigned explicitly. The IsNew assignment below is what turns the save into an
            ' update.
            Dim item As New Sinistro()

            ' The key selects which row the update targets; a key that matches no row updates
            ' nothing.
            item.Pk_Sinistro = varPk_Sinistro

            item.Numero = varNumero

            item.DataHora = varDataHora

            ' As in Insert, nullable integers are written as the given number, so Update also
            ' turns any previously null column into the passed value, such as 0.
            item.Fk_SinistroLocalAcindente_Sinistro = varFk_SinistroLocalAcindente_Sinistro

            item.Fk_SinistroCausaAcidente_Sinistro = varFk_SinistroCausaAcidente_Sinistro

            item.DescricaoSinistro = varDescricaoSinistro

            item.ParecerEstabelecimentoEnsino = varParecerEstabelecimentoEnsino

            item.Fk_SinistroLocalizacaoLesao_Sinistro = varFk_SinistroLocalizacaoLesao_Sinistro

            item.Hospital = varHospital

            item.Fk_Aluno = varFk_Aluno

            item.Atropelamento = varAtropelamento

            item.ProcessoConcluido = varProcessoConcluido

            item.Ano = varAno

            item.Turma = varTurma

            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            item.Fk_Coordenador = varFk_Coordenador

            item.DataEncerramento = varDataEncerramento

            item.Fk_Escola = varFk_Escola

            item.AnoLectivo = varAnoLectivo

            item.Fk_TipoEncaminhamento = varFk_TipoEncaminhamento

            item.DanosATerceiros = varDanosATerceiros

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Fk_Turma = varFk_Turma

            item.Fk_Matricula = varFk_Matricula

            item.MatriculaInovarAlunos = varMatriculaInovarAlunos

            item.MatriculaInovarProfissional = varMatriculaInovarProfissional

            item.MatriculaInovarEFA = varMatriculaInovarEFA

            item.N_Benef = varN_Benef

            ' Setting IsNew to False is what makes the base Save perform an update keyed on
            ' Pk_Sinistro instead of an insert.
            item.IsNew = False

            ' Identity resolution matches Insert: the web request user when a context exists,
            ' otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

        ''' <summary>
        ''' Each shared accessor returns a column by its position in the schema. Position 0 is
        ''' Pk_Sinistro because it was the first column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SinistroColumn() As TableSchema.TableColumn
            Get
                ' Going through Schema forces the lazy build, so these accessors work before any
                ' instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
            Get
                ' Index 1 matches the second Add in GetTableSchema; every index below follows the
                ' same declaration order.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DataHoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SinistroLocalAcindente_SinistroColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is the lowercase fk_SinistroLocalAcindente_Sinistro column, the first
                ' flagged foreign key.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SinistroCausaAcidente_SinistroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoSinistroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ParecerEstabelecimentoEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SinistroLocalizacaoLesao_SinistroColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is the third flagged foreign key, added after the two 2000-character
                ' text columns.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property HospitalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property AtropelamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ProcessoConcluidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is the first audit column; the four audit columns occupy positions 14
                ' to 17.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CoordenadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property DataEncerramentoColumn() As TableSchema.TableColumn
            Get
                ' Index 19 is the nullable closing-date column.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoEncaminhamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property DanosATerceirosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property MatriculaInovarAlunosColumn() As TableSchema.TableColumn
            Get
                ' Indices 27 to 29 are the three MatriculaInovar flags, in declaration order.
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

        Public Shared ReadOnly Property N_BenefColumn() As TableSchema.TableColumn
            Get
                ' Index 30 is the last column added, N_BENEF. Adding a column after it in
                ' GetTableSchema leaves every existing index valid, but inserting one earlier
                ' shifts all later positions.
                Return Schema.Columns(30)
            End Get
        End Property

#Region "Pk Methods "
        Public Sub SetPKValues()
        End Sub
#End Region

#Region "Deep Save"

        ''' <summary>
        ''' Saves this record only, with no user-name argument; the child collections exposed above
        ''' are neither loaded nor saved by this call.
        ''' </summary>
        Public Sub DeepSave()
            Save()
        End Sub

#End Region
    End Class
End Namespace
