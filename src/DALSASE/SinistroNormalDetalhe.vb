' Maps rows of the SQL Server table dbo.SE_SinistroNormalDetalhes to objects through SubSonic's
' ActiveRecord base class. The shared schema is built once from hand-written column definitions
' and registered with the "SubSonicProviderGallerex" provider. Constructors, typed column
' accessors and CreateQuery all go through that schema, so it exists before any value is read or
' written. Instance properties read and write values by the column-name strings in the Columns
' structure, and the foreign-key properties turn the stored keys into related records by fetching
' them. The shared Insert and Update methods copy every argument onto a fresh instance and call
' Save with the current identity's name.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Web
Imports System.Xml.Serialization
Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Each instance holds one row. Its values live in the ActiveRecord base class, keyed by the
    ''' strings in Columns, and there are no private fields here. The Serializable attribute lets an
    ''' instance be serialized as a whole. The XmlAttribute markers on the properties control how
    ''' each value appears when the object is written with XmlSerializer.
    ''' </summary>
    <Serializable()> _
    Public Class SinistroNormalDetalhe
        Inherits ActiveRecord(Of SinistroNormalDetalhe)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record for inserting. The schema is made sure of first, then the
        ''' base-class defaults are applied through InitSetDefaults, and MarkNew flags the object so
        ''' that a later Save inserts a row instead of updating one. Insert and Update both start
        ''' from this constructor.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Builds a blank record like the parameterless constructor but skips InitSetDefaults.
        ''' Passing True asks the base class for ForceDefaults instead. Passing False applies no
        ''' defaults from this class at all. In both cases the object is marked new, so Save
        ''' inserts.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the base-class SetDefaults call. Three constructors share this one hook, so
        ''' changing how defaults are set here affects all of them at once.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. No MarkNew is called here, so a later Save is
        ''' meant to update the loaded row. The schema is set up before LoadByKey because loading
        ''' needs the column definitions. Defaults are applied first and then overwritten by
        ''' whatever the load brings back.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by the value of one column. columnName should be one of the Columns strings,
        ''' for example Columns.HorarioInicio, because the base class matches it against the schema
        ''' column names. As with the key constructor, the object is not marked new.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this before touching any value. It only delegates to
        ''' GetTableSchema, whose IsSchemaInitialized guard makes every call after the first one do
        ''' no further work.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Returns the shared table definition, and builds it on first use if BaseSchema is still
        ''' Nothing. The typed column properties and CreateQuery read it through here, so they work
        ''' even when no instance has been constructed yet.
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
        ''' Builds the column list for SE_SinistroNormalDetalhes. The order of the Add calls below
        ''' fixes each column's position in schema.Columns, and the typed column properties further
        ''' down rely on those positions, from 0 for the key up to 27 for OcorreuDevidoOutros.
        ''' Inserting, removing or reordering an Add here shifts every index after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The guard keeps the schema from being rebuilt, and from being registered with the
            ' provider a second time, once the base class reports it as initialized.
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("SE_SinistroNormalDetalhes", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The collection has to exist before the first Add. SchemaName places the table in
                ' dbo, which is the schema the provider queries.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                ' Position 0 is the primary key. It is an Int32 identity column, with
                ' AutoIncrement set, so the database assigns the value on insert. It is not
                ' nullable.
                Dim colPk_SinistroNormalDetalhes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colPk_SinistroNormalDetalhes.ColumnName = "Pk_SinistroNormalDetalhes"
                colPk_SinistroNormalDetalhes.DataType = DbType.Int32
                colPk_SinistroNormalDetalhes.MaxLength = 0
                colPk_SinistroNormalDetalhes.AutoIncrement = True
                colPk_SinistroNormalDetalhes.IsNullable = False
                colPk_SinistroNormalDetalhes.IsPrimaryKey = True
                colPk_SinistroNormalDetalhes.IsForeignKey = False
                colPk_SinistroNormalDetalhes.IsReadOnly = False
                schema.Columns.Add(colPk_SinistroNormalDetalhes)

                ' Position 1 is a required reference to SE_Sinistro. Its name starts with
                ' lower-case "fk_", and the Columns string and the literal in the Sinistro
                ' property setter must match that spelling exactly. DefaultSetting holds the SQL
                ' Server default expression as text.
                Dim colFk_SinistroNormalDetalhes_Sinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colFk_SinistroNormalDetalhes_Sinistro.ColumnName = "fk_SinistroNormalDetalhes_Sinistro"
                colFk_SinistroNormalDetalhes_Sinistro.DataType = DbType.Int32
                colFk_SinistroNormalDetalhes_Sinistro.MaxLength = 0
                colFk_SinistroNormalDetalhes_Sinistro.AutoIncrement = False
                colFk_SinistroNormalDetalhes_Sinistro.IsNullable = False
                colFk_SinistroNormalDetalhes_Sinistro.IsPrimaryKey = False
                colFk_SinistroNormalDetalhes_Sinistro.IsForeignKey = True
                colFk_SinistroNormalDetalhes_Sinistro.IsReadOnly = False
                colFk_SinistroNormalDetalhes_Sinistro.DefaultSetting = "((0))"

                colFk_SinistroNormalDetalhes_Sinistro.ForeignKeyTableName = "SE_Sinistro"
                schema.Columns.Add(colFk_SinistroNormalDetalhes_Sinistro)

                ' Positions 2 and 3 hold the start and end times as AnsiString text of up to 200
                ' characters, not as DateTime. Both columns are not nullable and have no
                ' DefaultSetting.
                Dim colHorarioInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colHorarioInicio.ColumnName = "HorarioInicio"
                colHorarioInicio.DataType = DbType.AnsiString
                colHorarioInicio.MaxLength = 200
                colHorarioInicio.AutoIncrement = False
                colHorarioInicio.IsNullable = False
                colHorarioInicio.IsPrimaryKey = False
                colHorarioInicio.IsForeignKey = False
                colHorarioInicio.IsReadOnly = False
                schema.Columns.Add(colHorarioInicio)

                Dim colHorarioFim As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colHorarioFim.ColumnName = "HorarioFim"
                colHorarioFim.DataType = DbType.AnsiString
                colHorarioFim.MaxLength = 200
                colHorarioFim.AutoIncrement = False
                colHorarioFim.IsNullable = False
                colHorarioFim.IsPrimaryKey = False
                colHorarioFim.IsForeignKey = False
                colHorarioFim.IsReadOnly = False
                schema.Columns.Add(colHorarioFim)

                ' Position 4 is a required Int32 with a default expression. Its property reads it
                ' as a plain Integer, with no null handling.
                Dim colDistanciaEscolaCasa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colDistanciaEscolaCasa.ColumnName = "DistanciaEscolaCasa"
                colDistanciaEscolaCasa.DataType = DbType.Int32
                colDistanciaEscolaCasa.MaxLength = 0
                colDistanciaEscolaCasa.AutoIncrement = False
                colDistanciaEscolaCasa.IsNullable = False
                colDistanciaEscolaCasa.IsPrimaryKey = False
                colDistanciaEscolaCasa.IsForeignKey = False
                colDistanciaEscolaCasa.IsReadOnly = False
                colDistanciaEscolaCasa.DefaultSetting = "((0))"
                schema.Columns.Add(colDistanciaEscolaCasa)

                ' Position 5 is the first of the required Boolean flags that carry a default
                ' expression. ProfessorTestemunhou, AlunoTestemunhou, OutroTestemunhou and
                ' Transgressao follow the same pattern at positions 8, 9, 10 and 12.
                Dim colProfessorResponsavelPresente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colProfessorResponsavelPresente.ColumnName = "ProfessorResponsavelPresente"
                colProfessorResponsavelPresente.DataType = DbType.Boolean
                colProfessorResponsavelPresente.MaxLength = 0
                colProfessorResponsavelPresente.AutoIncrement = False
                colProfessorResponsavelPresente.IsNullable = False
                colProfessorResponsavelPresente.IsPrimaryKey = False
                colProfessorResponsavelPresente.IsForeignKey = False
                colProfessorResponsavelPresente.IsReadOnly = False
                colProfessorResponsavelPresente.DefaultSetting = "((0))"
                schema.Columns.Add(colProfessorResponsavelPresente)

                ' Position 6 is the only nullable foreign key, pointing at
                ' SE_SinistroResponsabilidadeAcidente. Because it can be NULL, its property maps
                ' NULL to 0 and has a companion HasValue property that tells the two apart.
                Dim colFk_SinistroResponsabilidadeAcidente_Sinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colFk_SinistroResponsabilidadeAcidente_Sinistro.ColumnName = "fk_SinistroResponsabilidadeAcidente_Sinistro"
                colFk_SinistroResponsabilidadeAcidente_Sinistro.DataType = DbType.Int32
                colFk_SinistroResponsabilidadeAcidente_Sinistro.MaxLength = 0
                colFk_SinistroResponsabilidadeAcidente_Sinistro.AutoIncrement = False
                colFk_SinistroResponsabilidadeAcidente_Sinistro.IsNullable = True
                colFk_SinistroResponsabilidadeAcidente_Sinistro.IsPrimaryKey = False
                colFk_SinistroResponsabilidadeAcidente_Sinistro.IsForeignKey = True
                colFk_SinistroResponsabilidadeAcidente_Sinistro.IsReadOnly = False

                colFk_SinistroResponsabilidadeAcidente_Sinistro.ForeignKeyTableName = "SE_SinistroResponsabilidadeAcidente"
                schema.Columns.Add(colFk_SinistroResponsabilidadeAcidente_Sinistro)

                ' Position 7 holds up to 400 characters. It is required but has no DefaultSetting,
                ' so a new row needs a value from the caller.
                Dim colTestemunhaProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colTestemunhaProfessor.ColumnName = "TestemunhaProfessor"
                colTestemunhaProfessor.DataType = DbType.AnsiString
                colTestemunhaProfessor.MaxLength = 400
                colTestemunhaProfessor.AutoIncrement = False
                colTestemunhaProfessor.IsNullable = False
                colTestemunhaProfessor.IsPrimaryKey = False
                colTestemunhaProfessor.IsForeignKey = False
                colTestemunhaProfessor.IsReadOnly = False
                schema.Columns.Add(colTestemunhaProfessor)

                Dim colProfessorTestemunhou As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colProfessorTestemunhou.ColumnName = "ProfessorTestemunhou"
                colProfessorTestemunhou.DataType = DbType.Boolean
                colProfessorTestemunhou.MaxLength = 0
                colProfessorTestemunhou.AutoIncrement = False
                colProfessorTestemunhou.IsNullable = False
                colProfessorTestemunhou.IsPrimaryKey = False
                colProfessorTestemunhou.IsForeignKey = False
                colProfessorTestemunhou.IsReadOnly = False
                colProfessorTestemunhou.DefaultSetting = "((0))"
                schema.Columns.Add(colProfessorTestemunhou)

                Dim colAlunoTestemunhou As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colAlunoTestemunhou.ColumnName = "AlunoTestemunhou"
                colAlunoTestemunhou.DataType = DbType.Boolean
                colAlunoTestemunhou.MaxLength = 0
                colAlunoTestemunhou.AutoIncrement = False
                colAlunoTestemunhou.IsNullable = False
                colAlunoTestemunhou.IsPrimaryKey = False
                colAlunoTestemunhou.IsForeignKey = False
                colAlunoTestemunhou.IsReadOnly = False
                colAlunoTestemunhou.DefaultSetting = "((0))"
                schema.Columns.Add(colAlunoTestemunhou)

                Dim colOutroTestemunhou As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colOutroTestemunhou.ColumnName = "OutroTestemunhou"
                colOutroTestemunhou.DataType = DbType.Boolean
                colOutroTestemunhou.MaxLength = 0
                colOutroTestemunhou.AutoIncrement = False
                colOutroTestemunhou.IsNullable = False
                colOutroTestemunhou.IsPrimaryKey = False
                colOutroTestemunhou.IsForeignKey = False
                colOutroTestemunhou.IsReadOnly = False
                colOutroTestemunhou.DefaultSetting = "((0))"
                schema.Columns.Add(colOutroTestemunhou)

                ' Position 11 holds the treatment location as text of up to 200 characters. It is
                ' required and has no default.
                Dim colLocalTratamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colLocalTratamento.ColumnName = "LocalTratamento"
                colLocalTratamento.DataType = DbType.AnsiString
                colLocalTratamento.MaxLength = 200
                colLocalTratamento.AutoIncrement = False
                colLocalTratamento.IsNullable = False
                colLocalTratamento.IsPrimaryKey = False
                colLocalTratamento.IsForeignKey = False
                colLocalTratamento.IsReadOnly = False
                schema.Columns.Add(colLocalTratamento)

                Dim colTransgressao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colTransgressao.ColumnName = "Transgressao"
                colTransgressao.DataType = DbType.Boolean
                colTransgressao.MaxLength = 0
                colTransgressao.AutoIncrement = False
                colTransgressao.IsNullable = False
                colTransgressao.IsPrimaryKey = False
                colTransgressao.IsForeignKey = False
                colTransgressao.IsReadOnly = False
                colTransgressao.DefaultSetting = "((0))"
                schema.Columns.Add(colTransgressao)

                ' Positions 13 and 14 are required DateTime audit columns. Each carries a default
                ' expression that calls getdate() on the server.
                Dim colCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colCreatedOn.ColumnName = "CreatedOn"
                colCreatedOn.DataType = DbType.DateTime
                colCreatedOn.MaxLength = 0
                colCreatedOn.AutoIncrement = False
                colCreatedOn.IsNullable = False
                colCreatedOn.IsPrimaryKey = False
                colCreatedOn.IsForeignKey = False
                colCreatedOn.IsReadOnly = False
                colCreatedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colCreatedOn)

                Dim colModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colModifiedOn.ColumnName = "ModifiedOn"
                colModifiedOn.DataType = DbType.DateTime
                colModifiedOn.MaxLength = 0
                colModifiedOn.AutoIncrement = False
                colModifiedOn.IsNullable = False
                colModifiedOn.IsPrimaryKey = False
                colModifiedOn.IsForeignKey = False
                colModifiedOn.IsReadOnly = False
                colModifiedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colModifiedOn)

                ' Positions 15 and 16 are nullable text columns of up to 255 characters for the
                ' names recorded as creator and last modifier.
                Dim colCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colCreatedBy.ColumnName = "CreatedBy"
                colCreatedBy.DataType = DbType.AnsiString
                colCreatedBy.MaxLength = 255
                colCreatedBy.AutoIncrement = False
                colCreatedBy.IsNullable = True
                colCreatedBy.IsPrimaryKey = False
                colCreatedBy.IsForeignKey = False
                colCreatedBy.IsReadOnly = False
                schema.Columns.Add(colCreatedBy)

                Dim colModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colModifiedBy.ColumnName = "ModifiedBy"
                colModifiedBy.DataType = DbType.AnsiString
                colModifiedBy.MaxLength = 255
                colModifiedBy.AutoIncrement = False
                colModifiedBy.IsNullable = True
                colModifiedBy.IsPrimaryKey = False
                colModifiedBy.IsForeignKey = False
                colModifiedBy.IsReadOnly = False
                schema.Columns.Add(colModifiedBy)

                ' Position 17 is the widest column, at 8000 ANSI characters, and it is nullable.
                Dim colObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colObservacoes.ColumnName = "Observacoes"
                colObservacoes.DataType = DbType.AnsiString
                colObservacoes.MaxLength = 8000
                colObservacoes.AutoIncrement = False
                colObservacoes.IsNullable = True
                colObservacoes.IsPrimaryKey = False
                colObservacoes.IsForeignKey = False
                colObservacoes.IsReadOnly = False
                schema.Columns.Add(colObservacoes)

                ' Positions 18 to 21 are nullable text describing a third party and witnesses.
                ' Their limits are 1000 characters for the name and 255 for each of the others.
                Dim colNomeResponsabilidadeTerceiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colNomeResponsabilidadeTerceiro.ColumnName = "NomeResponsabilidadeTerceiro"
                colNomeResponsabilidadeTerceiro.DataType = DbType.AnsiString
                colNomeResponsabilidadeTerceiro.MaxLength = 1000
                colNomeResponsabilidadeTerceiro.AutoIncrement = False
                colNomeResponsabilidadeTerceiro.IsNullable = True
                colNomeResponsabilidadeTerceiro.IsPrimaryKey = False
                colNomeResponsabilidadeTerceiro.IsForeignKey = False
                colNomeResponsabilidadeTerceiro.IsReadOnly = False
                schema.Columns.Add(colNomeResponsabilidadeTerceiro)

                Dim colTestemunhaAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colTestemunhaAluno.ColumnName = "TestemunhaAluno"
                colTestemunhaAluno.DataType = DbType.AnsiString
                colTestemunhaAluno.MaxLength = 255
                colTestemunhaAluno.AutoIncrement = False
                colTestemunhaAluno.IsNullable = True
                colTestemunhaAluno.IsPrimaryKey = False
                colTestemunhaAluno.IsForeignKey = False
                colTestemunhaAluno.IsReadOnly = False
                schema.Columns.Add(colTestemunhaAluno)

                Dim colTestemunhaOutro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colTestemunhaOutro.ColumnName = "TestemunhaOutro"
                colTestemunhaOutro.DataType = DbType.AnsiString
                colTestemunhaOutro.MaxLength = 255
                colTestemunhaOutro.AutoIncrement = False
                colTestemunhaOutro.IsNullable = True
                colTestemunhaOutro.IsPrimaryKey = False
                colTestemunhaOutro.IsForeignKey = False
                colTestemunhaOutro.IsReadOnly = False
                schema.Columns.Add(colTestemunhaOutro)

                Dim colEnderecoTerceiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colEnderecoTerceiro.ColumnName = "EnderecoTerceiro"
                colEnderecoTerceiro.DataType = DbType.AnsiString
                colEnderecoTerceiro.MaxLength = 255
                colEnderecoTerceiro.AutoIncrement = False
                colEnderecoTerceiro.IsNullable = True
                colEnderecoTerceiro.IsPrimaryKey = False
                colEnderecoTerceiro.IsForeignKey = False
                colEnderecoTerceiro.IsReadOnly = False
                schema.Columns.Add(colEnderecoTerceiro)

                ' Position 22 is a nullable Int32. Its property therefore returns 0 for NULL, and
                ' IdadeTerceiroHasValue is the only way to tell a stored 0 from a missing value.
                Dim colIdadeTerceiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colIdadeTerceiro.ColumnName = "IdadeTerceiro"
                colIdadeTerceiro.DataType = DbType.Int32
                colIdadeTerceiro.MaxLength = 0
                colIdadeTerceiro.AutoIncrement = False
                colIdadeTerceiro.IsNullable = True
                colIdadeTerceiro.IsPrimaryKey = False
                colIdadeTerceiro.IsForeignKey = False
                colIdadeTerceiro.IsReadOnly = False
                schema.Columns.Add(colIdadeTerceiro)

                ' Positions 23 and 24 are nullable Booleans with no default, unlike the required
                ' flags earlier. Their properties read NULL as False and have HasValue companions.
                Dim colDeficienciaInstalacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colDeficienciaInstalacao.ColumnName = "DeficienciaInstalacao"
                colDeficienciaInstalacao.DataType = DbType.Boolean
                colDeficienciaInstalacao.MaxLength = 0
                colDeficienciaInstalacao.AutoIncrement = False
                colDeficienciaInstalacao.IsNullable = True
                colDeficienciaInstalacao.IsPrimaryKey = False
                colDeficienciaInstalacao.IsForeignKey = False
                colDeficienciaInstalacao.IsReadOnly = False
                schema.Columns.Add(colDeficienciaInstalacao)

                Dim colFaltaVigilancia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colFaltaVigilancia.ColumnName = "FaltaVigilancia"
                colFaltaVigilancia.DataType = DbType.Boolean
                colFaltaVigilancia.MaxLength = 0
                colFaltaVigilancia.AutoIncrement = False
                colFaltaVigilancia.IsNullable = True
                colFaltaVigilancia.IsPrimaryKey = False
                colFaltaVigilancia.IsForeignKey = False
                colFaltaVigilancia.IsReadOnly = False
                schema.Columns.Add(colFaltaVigilancia)

                ' Positions 25 to 27 close the list as nullable text of up to 255 characters.
                ' OcorreuDevidoOutros at position 27 is the highest index that the typed column
                ' properties use.
                Dim colDescricaoDeficiencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colDescricaoDeficiencia.ColumnName = "DescricaoDeficiencia"
                colDescricaoDeficiencia.DataType = DbType.AnsiString
                colDescricaoDeficiencia.MaxLength = 255
                colDescricaoDeficiencia.AutoIncrement = False
                colDescricaoDeficiencia.IsNullable = True
                colDescricaoDeficiencia.IsPrimaryKey = False
                colDescricaoDeficiencia.IsForeignKey = False
                colDescricaoDeficiencia.IsReadOnly = False
                schema.Columns.Add(colDescricaoDeficiencia)

                Dim colMedidasPrevencao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colMedidasPrevencao.ColumnName = "MedidasPrevencao"
                colMedidasPrevencao.DataType = DbType.AnsiString
                colMedidasPrevencao.MaxLength = 255
                colMedidasPrevencao.AutoIncrement = False
                colMedidasPrevencao.IsNullable = True
                colMedidasPrevencao.IsPrimaryKey = False
                colMedidasPrevencao.IsForeignKey = False
                colMedidasPrevencao.IsReadOnly = False
                schema.Columns.Add(colMedidasPrevencao)

                Dim colOcorreuDevidoOutros As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colOcorreuDevidoOutros.ColumnName = "OcorreuDevidoOutros"
                colOcorreuDevidoOutros.DataType = DbType.AnsiString
                colOcorreuDevidoOutros.MaxLength = 255
                colOcorreuDevidoOutros.AutoIncrement = False
                colOcorreuDevidoOutros.IsNullable = True
                colOcorreuDevidoOutros.IsPrimaryKey = False
                colOcorreuDevidoOutros.IsForeignKey = False
                colOcorreuDevidoOutros.IsReadOnly = False
                schema.Columns.Add(colOcorreuDevidoOutros)

                ' Publishing the schema to BaseSchema is what the Schema property returns
                ' afterwards. Registering it with the provider under the table name is what lets
                ' SubSonic queries built elsewhere find these column definitions.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later

                DataService.Providers("SubSonicProviderGallerex").AddSchema("SE_SinistroNormalDetalhes", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query against this table. It goes through Schema, so the schema is
        ''' built first if nothing else has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The identity key. Setting it matters mainly to Update, which uses it to choose the row
        ''' to change. On insert the database assigns the value.
        ''' </summary>
        <XmlAttribute("Pk_SinistroNormalDetalhes")> _
        Public Property Pk_SinistroNormalDetalhes() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SinistroNormalDetalhes)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SinistroNormalDetalhes, value)
            End Set
        End Property

        ''' <summary>
        ''' The XML attribute name begins with an upper-case "Fk", while the database column begins
        ''' with "fk_". The property reads and writes through the Columns string, so only the XML
        ''' output uses the upper-case form.
        ''' </summary>
        <XmlAttribute("Fk_SinistroNormalDetalhes_Sinistro")> _
        Public Property Fk_SinistroNormalDetalhes_Sinistro() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_SinistroNormalDetalhes_Sinistro)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_SinistroNormalDetalhes_Sinistro, value)
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored text as it is. This class does no length checks, so the 200-character
        ''' limit comes only from the schema and the database.
        ''' </summary>
        <XmlAttribute("HorarioInicio")> _
        Public Property HorarioInicio() As String
            Get
                Return GetColumnValue(Of String)(Columns.HorarioInicio)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HorarioInicio, value)
            End Set
        End Property

        <XmlAttribute("HorarioFim")> _
        Public Property HorarioFim() As String
            Get
                Return GetColumnValue(Of String)(Columns.HorarioFim)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HorarioFim, value)
            End Set
        End Property

        ''' <summary>
        ''' Read as a non-nullable Integer, which matches the column being declared not nullable
        ''' with a default.
        ''' </summary>
        <XmlAttribute("DistanciaEscolaCasa")> _
        Public Property DistanciaEscolaCasa() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.DistanciaEscolaCasa)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.DistanciaEscolaCasa, value)
            End Set
        End Property

        <XmlAttribute("ProfessorResponsavelPresente")> _
        Public Property ProfessorResponsavelPresente() As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ProfessorResponsavelPresente)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ProfessorResponsavelPresente, value)
            End Set
        End Property

        ''' <summary>
        ''' Hides NULL behind 0. A row with no linked record and a row whose key really is 0 read
        ''' the same here, which is why the HasValue companion exists.
        ''' </summary>
        <XmlAttribute("Fk_SinistroResponsabilidadeAcidente_Sinistro")> _
        Public Property Fk_SinistroResponsabilidadeAcidente_Sinistro() As Integer
            Get
                ' The value is read as a nullable Integer first, so a NULL column yields an empty
                ' value here instead of failing the conversion.
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SinistroResponsabilidadeAcidente_Sinistro)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores the given Integer. Setting this property can never put NULL back
                ' into the column; only Fk_SinistroResponsabilidadeAcidente_SinistroHasValue =
                ' False does that.
                SetColumnValue(Columns.Fk_SinistroResponsabilidadeAcidente_Sinistro, value)
            End Set
        End Property
        ''' <summary>
        ''' Excluded from XML because it is derived from the foreign-key column and is not a column
        ''' of its own. The getter reports True only when the stored value is not NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_SinistroResponsabilidadeAcidente_SinistroHasValue() As Boolean
            Get
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SinistroResponsabilidadeAcidente_Sinistro)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before the branch so that setting True does not
                ' overwrite a key that is already there.
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SinistroResponsabilidadeAcidente_Sinistro)
                ' Setting False writes NULL. Setting True on a NULL column writes 0. Setting True
                ' when a key is already stored changes nothing. For example, with 5 stored, True
                ' leaves 5 and False clears it to NULL.
                If Not value Then
                    SetColumnValue(Columns.Fk_SinistroResponsabilidadeAcidente_Sinistro, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Fk_SinistroResponsabilidadeAcidente_Sinistro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Required text of up to 400 characters. There is no null handling, so whatever the base
        ''' class holds is returned unchanged.
        ''' </summary>
        <XmlAttribute("TestemunhaProfessor")> _
        Public Property TestemunhaProfessor() As String
            Get
                Return GetColumnValue(Of String)(Columns.TestemunhaProfessor)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TestemunhaProfessor, value)
            End Set
        End Property

        ''' <summary>
        ''' Required Boolean flag read directly, with no null mapping, because the column is not
        ''' nullable and has a default.
        ''' </summary>
        <XmlAttribute("ProfessorTestemunhou")> _
        Public Property ProfessorTestemunhou() As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.ProfessorTestemunhou)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ProfessorTestemunhou, value)
            End Set
        End Property

        <XmlAttribute("AlunoTestemunhou")> _
        Public Property AlunoTestemunhou() As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.AlunoTestemunhou)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AlunoTestemunhou, value)
            End Set
        End Property

        <XmlAttribute("OutroTestemunhou")> _
        Public Property OutroTestemunhou() As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.OutroTestemunhou)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.OutroTestemunhou, value)
            End Set
        End Property

        <XmlAttribute("LocalTratamento")> _
        Public Property LocalTratamento() As String
            Get
                Return GetColumnValue(Of String)(Columns.LocalTratamento)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.LocalTratamento, value)
            End Set
        End Property

        ''' <summary>
        ''' Required flag at schema position 12, read and written as a plain Boolean.
        ''' </summary>
        <XmlAttribute("Transgressao")> _
        Public Property Transgressao() As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Transgressao)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Transgressao, value)
            End Set
        End Property

        ''' <summary>
        ''' Required DateTime. Insert and Update both set it from their arguments, so the getdate()
        ''' default in the schema only comes into play when a record is saved without this property
        ''' being set.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Return GetColumnValue(Of Date)(Columns.CreatedOn)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Return GetColumnValue(Of Date)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable text. Insert and Update assign it from their arguments before Save receives the
        ''' identity name.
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
        ''' Nullable text of up to 8000 ANSI characters. No trimming or length check happens here.
        ''' </summary>
        <XmlAttribute("Observacoes")> _
        Public Property Observacoes() As String
            Get
                Return GetColumnValue(Of String)(Columns.Observacoes)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Observacoes, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable text of up to 1000 characters, returned as stored.
        ''' </summary>
        <XmlAttribute("NomeResponsabilidadeTerceiro")> _
        Public Property NomeResponsabilidadeTerceiro() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeResponsabilidadeTerceiro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeResponsabilidadeTerceiro, value)
            End Set
        End Property

        <XmlAttribute("TestemunhaAluno")> _
        Public Property TestemunhaAluno() As String
            Get
                Return GetColumnValue(Of String)(Columns.TestemunhaAluno)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TestemunhaAluno, value)
            End Set
        End Property

        <XmlAttribute("TestemunhaOutro")> _
        Public Property TestemunhaOutro() As String
            Get
                Return GetColumnValue(Of String)(Columns.TestemunhaOutro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TestemunhaOutro, value)
            End Set
        End Property

        <XmlAttribute("EnderecoTerceiro")> _
        Public Property EnderecoTerceiro() As String
            Get
                Return GetColumnValue(Of String)(Columns.EnderecoTerceiro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EnderecoTerceiro, value)
            End Set
        End Property

        ''' <summary>
        ''' Maps NULL to 0, so a missing age and an age of 0 read the same. IdadeTerceiroHasValue
        ''' tells them apart.
        ''' </summary>
        <XmlAttribute("IdadeTerceiro")> _
        Public Property IdadeTerceiro() As Integer
            Get
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.IdadeTerceiro)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores a number. Insert and Update go through this setter, so neither of
                ' them can leave IdadeTerceiro NULL.
                SetColumnValue(Columns.IdadeTerceiro, value)
            End Set
        End Property
        ''' <summary>
        ''' Derived from the IdadeTerceiro column and kept out of XML. The getter is True only when
        ''' a value is stored.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IdadeTerceiroHasValue() As Boolean
            Get
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.IdadeTerceiro)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.IdadeTerceiro)
                ' Same three cases as the other HasValue setters. False clears to NULL, True on
                ' NULL stores 0, and True on an existing age keeps it. For example, with 12
                ' stored, True keeps 12.
                If Not value Then
                    SetColumnValue(Columns.IdadeTerceiro, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.IdadeTerceiro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Maps NULL to False, so a False answer and an unanswered one look alike through this
        ''' property.
        ''' </summary>
        <XmlAttribute("DeficienciaInstalacao")> _
        Public Property DeficienciaInstalacao() As Boolean
            Get
                Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.DeficienciaInstalacao)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Always writes True or False. This setter never produces NULL.
                SetColumnValue(Columns.DeficienciaInstalacao, value)
            End Set
        End Property
        ''' <summary>
        ''' Kept out of XML. The getter distinguishes a stored value from NULL for this nullable
        ''' flag.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeficienciaInstalacaoHasValue() As Boolean
            Get
                Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.DeficienciaInstalacao)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.DeficienciaInstalacao)
                ' False writes NULL. True writes False only when nothing is stored yet, so an
                ' existing True or False survives.
                If Not value Then
                    SetColumnValue(Columns.DeficienciaInstalacao, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.DeficienciaInstalacao, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like DeficienciaInstalacao, NULL reads as False here.
        ''' </summary>
        <XmlAttribute("FaltaVigilancia")> _
        Public Property FaltaVigilancia() As Boolean
            Get
                Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaVigilancia)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FaltaVigilancia, value)
            End Set
        End Property
        ''' <summary>
        ''' Companion to FaltaVigilancia. It reports whether the column holds any value at all.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FaltaVigilanciaHasValue() As Boolean
            Get
                Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaVigilancia)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaVigilancia)
                ' Clears to NULL on False. On True it fills NULL with False and leaves any stored
                ' value untouched.
                If Not value Then
                    SetColumnValue(Columns.FaltaVigilancia, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.FaltaVigilancia, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable text of up to 255 characters, returned as stored.
        ''' </summary>
        <XmlAttribute("DescricaoDeficiencia")> _
        Public Property DescricaoDeficiencia() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoDeficiencia)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoDeficiencia, value)
            End Set
        End Property

        <XmlAttribute("MedidasPrevencao")> _
        Public Property MedidasPrevencao() As String
            Get
                Return GetColumnValue(Of String)(Columns.MedidasPrevencao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.MedidasPrevencao, value)
            End Set
        End Property

        ''' <summary>
        ''' Last mapped column, at schema position 27. It is nullable text of up to 255 characters.
        ''' </summary>
        <XmlAttribute("OcorreuDevidoOutros")> _
        Public Property OcorreuDevidoOutros() As String
            Get
                Return GetColumnValue(Of String)(Columns.OcorreuDevidoOutros)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.OcorreuDevidoOutros, value)
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

        ''' <summary>
        ''' Navigates to the parent claim record. Nothing is cached, so every read calls
        ''' Sinistro.FetchByID again with the current key.
        ''' </summary>
        Public Property Sinistro() As Sinistro
            Get
                ' Uses the required foreign key as stored. This object does not check what
                ' FetchByID returns when no such record exists.
                Return Sinistro.FetchByID(Fk_SinistroNormalDetalhes_Sinistro)
            End Get
            Set(ByVal value As Sinistro)
                ' Only the key of the given record is copied into the column, through the literal
                ' lower-case name. The setter reads value.Pk_Sinistro, so value must not be
                ' Nothing.
                SetColumnValue("fk_SinistroNormalDetalhes_Sinistro", value.Pk_Sinistro)
            End Set
        End Property

        ''' <summary>
        ''' Navigates to the optional responsibility record through the nullable foreign key. As
        ''' with Sinistro, nothing is cached between reads.
        ''' </summary>
        Public Property SinistroResponsabilidadeAcidente() As SinistroResponsabilidadeAcidente
            Get
                ' When the column is NULL, the Integer property supplies 0, so the lookup is made
                ' with key 0.
                Return SinistroResponsabilidadeAcidente.FetchByID(Fk_SinistroResponsabilidadeAcidente_Sinistro)
            End Get
            Set(ByVal value As SinistroResponsabilidadeAcidente)
                ' Copies only the related record's key. This setter always stores a number and
                ' never NULL, and value must not be Nothing.
                SetColumnValue("fk_SinistroResponsabilidadeAcidente_Sinistro", value.Pk_SinistroResponsabilidadeAcidente)
            End Set
        End Property

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column property returns the column at a fixed position set by the order of
        ''' the Add calls in GetTableSchema. This one is position 0, the primary key.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SinistroNormalDetalhesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SinistroNormalDetalhes_SinistroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property HorarioInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property HorarioFimColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DistanciaEscolaCasaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ProfessorResponsavelPresenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Position 6 matches because fk_SinistroResponsabilidadeAcidente_Sinistro is the seventh
        ''' column added to the schema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_SinistroResponsabilidadeAcidente_SinistroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property TestemunhaProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ProfessorTestemunhouColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property AlunoTestemunhouColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property OutroTestemunhouColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property LocalTratamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property TransgressaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property NomeResponsabilidadeTerceiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property TestemunhaAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property TestemunhaOutroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property EnderecoTerceiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        ''' <summary>
        ''' Position 22 is IdadeTerceiro, the 23rd Add in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property IdadeTerceiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property DeficienciaInstalacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property FaltaVigilanciaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoDeficienciaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property MedidasPrevencaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        ''' <summary>
        ''' Position 27 is the last of the 28 columns. Adding a column to the schema needs a new
        ''' property here with the next index.
        ''' </summary>
        Public Shared ReadOnly Property OcorreuDevidoOutrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' These name strings are the keys the base class stores values under. The property
        ''' accessors and the schema ColumnName values must match them exactly, and so must the
        ''' literals in the foreign-key setters. A mismatch sends reads and writes to a column the
        ''' schema does not know.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a structure to declare at least one instance member, so this
            ''' field lets Columns compile while its real content is the shared strings.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_SinistroNormalDetalhes As String = "Pk_SinistroNormalDetalhes"
            ''' <summary>
            ''' Lower-case "fk_" matches the database column name and the literal used by the
            ''' Sinistro property setter.
            ''' </summary>
            Public Shared Fk_SinistroNormalDetalhes_Sinistro As String = "fk_SinistroNormalDetalhes_Sinistro"
            Public Shared HorarioInicio As String = "HorarioInicio"
            Public Shared HorarioFim As String = "HorarioFim"
            Public Shared DistanciaEscolaCasa As String = "DistanciaEscolaCasa"
            Public Shared ProfessorResponsavelPresente As String = "ProfessorResponsavelPresente"
            ''' <summary>
            ''' Also starts with lower-case "fk_", matching the ColumnName in the schema and the
            ''' literal in the SinistroResponsabilidadeAcidente setter.
            ''' </summary>
            Public Shared Fk_SinistroResponsabilidadeAcidente_Sinistro As String = "fk_SinistroResponsabilidadeAcidente_Sinistro"
            Public Shared TestemunhaProfessor As String = "TestemunhaProfessor"
            Public Shared ProfessorTestemunhou As String = "ProfessorTestemunhou"
            Public Shared AlunoTestemunhou As String = "AlunoTestemunhou"
            Public Shared OutroTestemunhou As String = "OutroTestemunhou"
            Public Shared LocalTratamento As String = "LocalTratamento"
            Public Shared Transgressao As String = "Transgressao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Observacoes As String = "Observacoes"
            Public Shared NomeResponsabilidadeTerceiro As String = "NomeResponsabilidadeTerceiro"
            Public Shared TestemunhaAluno As String = "TestemunhaAluno"
            Public Shared TestemunhaOutro As String = "TestemunhaOutro"
            Public Shared EnderecoTerceiro As String = "EnderecoTerceiro"
            Public Shared IdadeTerceiro As String = "IdadeTerceiro"
            Public Shared DeficienciaInstalacao As String = "DeficienciaInstalacao"
            Public Shared FaltaVigilancia As String = "FaltaVigilancia"
            Public Shared DescricaoDeficiencia As String = "DescricaoDeficiencia"
            Public Shared MedidasPrevencao As String = "MedidasPrevencao"
            Public Shared OcorreuDevidoOutros As String = "OcorreuDevidoOutros"

        End Structure

#End Region

#Region "Shared Insert Method"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_SinistroNormalDetalhes_Sinistro As Integer, ByVal varHorarioInicio As String, ByVal varHorarioFim As String, ByVal varDistanciaEscolaCasa As Integer, ByVal varProfessorResponsavelPresente As Boolean, ByVal varFk_SinistroResponsabilidadeAcidente_Sinistro As Integer, ByVal varTestemunhaProfessor As String, ByVal varProfessorTestemunhou As Boolean, ByVal varAlunoTestemunhou As Boolean, ByVal varOutroTestemunhou As Boolean, ByVal varLocalTratamento As String, ByVal varTransgressao As Boolean, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varObservacoes As String, ByVal varNomeResponsabilidadeTerceiro As String, ByVal varTestemunhaAluno As String, ByVal varTestemunhaOutro As String, ByVal varEnderecoTerceiro As String, ByVal varIdadeTerceiro As Integer, ByVal varDeficienciaInstalacao As Boolean, ByVal varFaltaVigilancia As Boolean, ByVal varDescricaoDeficiencia As String, ByVal varMedidasPrevencao As String, ByVal varOcorreuDevidoOutros As String)
            ' The parameterless constructor applies defaults and marks the item new, so the Save
            ' below inserts. The primary key is never set here because the identity column
            ' supplies it.
            Dim item As New SinistroNormalDetalhe()

            ' Each argument is copied through its property setter, so the same column names and
            ' conversions apply as for any other caller.
            item.Fk_SinistroNormalDetalhes_Sinistro = varFk_SinistroNormalDetalhes_Sinistro

            item.HorarioInicio = varHorarioInicio

            item.HorarioFim = varHorarioFim

            item.DistanciaEscolaCasa = varDistanciaEscolaCasa

            item.ProfessorResponsavelPresente = varProfessorResponsavelPresente

            ' The nullable foreign key receives the number exactly as passed, 0 included. This
            ' method has no way to leave that column NULL.
            item.Fk_SinistroResponsabilidadeAcidente_Sinistro = varFk_SinistroResponsabilidadeAcidente_Sinistro

            item.TestemunhaProfessor = varTestemunhaProfessor

            item.ProfessorTestemunhou = varProfessorTestemunhou

            item.AlunoTestemunhou = varAlunoTestemunhou

            item.OutroTestemunhou = varOutroTestemunhou

            item.LocalTratamento = varLocalTratamento

            item.Transgressao = varTransgressao

            ' Explicit dates from the caller replace the getdate() defaults, so the database never
            ' supplies these values on this path.
            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            item.Observacoes = varObservacoes

            item.NomeResponsabilidadeTerceiro = varNomeResponsabilidadeTerceiro

            item.TestemunhaAluno = varTestemunhaAluno

            item.TestemunhaOutro = varTestemunhaOutro

            item.EnderecoTerceiro = varEnderecoTerceiro

            ' IdadeTerceiro, DeficienciaInstalacao and FaltaVigilancia are set through their
            ' non-null setters, so the inserted row always holds a value in these nullable
            ' columns.
            item.IdadeTerceiro = varIdadeTerceiro

            item.DeficienciaInstalacao = varDeficienciaInstalacao

            item.FaltaVigilancia = varFaltaVigilancia

            item.DescricaoDeficiencia = varDescricaoDeficiencia

            item.MedidasPrevencao = varMedidasPrevencao

            item.OcorreuDevidoOutros = varOcorreuDevidoOutros

            ' Inside a web request, the signed-in user's name is passed to Save. Outside one, the
            ' thread's current principal is used.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                ' Reached when HttpContext.Current is Nothing, for example in a batch or test
                ' process. The name comes from System.Threading.Thread.CurrentPrincipal.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Shared Update Method"
        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SinistroNormalDetalhes As Integer, ByVal varFk_SinistroNormalDetalhes_Sinistro As Integer, ByVal varHorarioInicio As String, ByVal varHorarioFim As String, ByVal varDistanciaEscolaCasa As Integer, ByVal varProfessorResponsavelPresente As Boolean, ByVal varFk_SinistroResponsabilidadeAcidente_Sinistro As Integer, ByVal varTestemunhaProfessor As String, ByVal varProfessorTestemunhou As Boolean, ByVal varAlunoTestemunhou As Boolean, ByVal varOutroTestemunhou As Boolean, ByVal varLocalTratamento As String, ByVal varTransgressao As Boolean, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varObservacoes As String, ByVal varNomeResponsabilidadeTerceiro As String, ByVal varTestemunhaAluno As String, ByVal varTestemunhaOutro As String, ByVal varEnderecoTerceiro As String, ByVal varIdadeTerceiro As Integer, ByVal varDeficienciaInstalacao As Boolean, ByVal varFaltaVigilancia As Boolean, ByVal varDescricaoDeficiencia As String, ByVal varMedidasPrevencao As String, ByVal varOcorreuDevidoOutros As String)
            ' No existing row is loaded first. The item is built from the arguments alone, so
            ' every column of the target row is overwritten with what is passed, including the
            ' audit columns.
            Dim item As New SinistroNormalDetalhe()

            ' The key chooses which row the update affects. A key with no matching row leaves the
            ' table unchanged by this call.
            item.Pk_SinistroNormalDetalhes = varPk_SinistroNormalDetalhes

            item.Fk_SinistroNormalDetalhes_Sinistro = varFk_SinistroNormalDetalhes_Sinistro

            item.HorarioInicio = varHorarioInicio

            item.HorarioFim = varHorarioFim

            item.DistanciaEscolaCasa = varDistanciaEscolaCasa

            item.ProfessorResponsavelPresente = varProfessorResponsavelPresente

            ' As in Insert, the nullable foreign key is written as the given number. Passing 0
            ' stores 0, not NULL.
            item.Fk_SinistroResponsabilidadeAcidente_Sinistro = varFk_SinistroResponsabilidadeAcidente_Sinistro

            item.TestemunhaProfessor = varTestemunhaProfessor

            item.ProfessorTestemunhou = varProfessorTestemunhou

            item.AlunoTestemunhou = varAlunoTestemunhou

            item.OutroTestemunhou = varOutroTestemunhou

            item.LocalTratamento = varLocalTratamento

            item.Transgressao = varTransgressao

            ' The creation date and creator are taken from the arguments too, so callers have to
            ' pass the original values to keep them.
            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            item.Observacoes = varObservacoes

            item.NomeResponsabilidadeTerceiro = varNomeResponsabilidadeTerceiro

            item.TestemunhaAluno = varTestemunhaAluno

            item.TestemunhaOutro = varTestemunhaOutro

            item.EnderecoTerceiro = varEnderecoTerceiro

            item.IdadeTerceiro = varIdadeTerceiro

            item.DeficienciaInstalacao = varDeficienciaInstalacao

            item.FaltaVigilancia = varFaltaVigilancia

            item.DescricaoDeficiencia = varDescricaoDeficiencia

            item.MedidasPrevencao = varMedidasPrevencao

            item.OcorreuDevidoOutros = varOcorreuDevidoOutros

            ' Clears the new flag set by the constructor so that Save issues an update instead of
            ' an insert. Without this line the call would add a new row.
            item.IsNew = False

            ' Same identity choice as in Insert: the web user's name when a request is active,
            ' otherwise the thread principal's name.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region
    End Class

End Namespace
