' Maps rows of the ComunicacaoFaltas table (schema dbo, provider SubSonicProviderInovarPessoal)
' onto SubSonic ActiveRecord objects. GetTableSchema describes the table once, keeps it in the
' shared BaseSchema and registers it with the provider; each constructor and the Schema property
' reach it through SetSQLProps before any column is touched. Typed properties read and write
' columns by the names held in the Columns structure, and HasValue companions expose the database
' nulls that the typed getters hide. Shared Insert and Update build a fresh object from one
' argument per column and save it under the current user's name, while the ...Column accessors
' return schema columns by position.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ComunicacaoFaltas table.
    ''' </summary>
    <Serializable()> _
    Public Class ComunicacaoFalta
        Inherits ActiveRecord(Of ComunicacaoFalta)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Constructs a new ComunicacaoFalta instance.
        ''' </summary>
        Public Sub New()
            ' Order matters here: SetSQLProps makes sure the shared table description exists
            ' before SetDefaults works over its columns, and MarkNew comes last so the object is
            ' flagged as new when Save runs, whatever the defaults step did.
            MyBase.New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Alternative to the parameterless constructor that skips SetDefaults entirely. When
        ''' useDatabaseDefaults is True, ForceDefaults fills the columns from the database defaults;
        ''' when False, neither defaults step runs. In both cases the object ends up marked new, so
        ''' a later Save inserts it.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            MyBase.New()
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Private wrapper shared by the parameterless, key and column/value constructors; the
        ''' useDatabaseDefaults constructor is the only one that does not call it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Constructs a new ComunicacaoFalta instance.
        ''' </summary>
        ''' <param name="keyID">The key ID</param>
        Public Sub New(ByVal keyID As Object)
            ' Loads an existing row by its primary key, PK_ComunicacaoFaltas. Defaults are applied
            ' first and then replaced by whatever LoadByKey reads. Unlike the two constructors
            ' above, this one does not call MarkNew.
            MyBase.New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Constructs a new ComunicacaoFalta instance.
        ''' </summary>
        ''' <param name="columnName">The name of the column to match on</param>
        ''' <param name="columnValue">The value to match</param>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' Loads by matching one column against a value. columnName should be one of the
            ' strings in the Columns structure, which hold the database spelling such as
            ' "FK_Funcionario" rather than the property name Fk_Funcionario.
            MyBase.New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared and repeatable: every constructor calls it, but GetTableSchema builds the table
        ''' description only while IsSchemaInitialized is False, so later calls cost a single flag
        ''' check.
        ''' </summary>
        Protected Overloads Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazy accessor used by CreateQuery and by all the ...Column properties, so those shared
        ''' members work even before any ComunicacaoFalta has been constructed.
        ''' </summary>
        Public Overloads Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it at the very end of a
                ' build, so this check is what triggers the build on first use.
                If BaseSchema Is Nothing Then
                    Call SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Describes the table column by column and publishes the result twice: to the shared
        ''' BaseSchema used by this class and to the provider under the table name. The order of the
        ''' Columns.Add calls fixes the indexes 0 to 35 that the ...Column accessors read, so
        ''' inserting, removing or reordering a block here shifts every accessor after it.
        ''' </summary>
        Private Shared Overloads Sub GetTableSchema()
            ' Guard on the base class flag so the description is built once per type rather than
            ' once per instance.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim tblSchema As New TableSchema.Table("ComunicacaoFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns
                Dim colvarPkComunicacaoFaltas As New TableSchema.TableColumn(tblSchema)
                ' Index 0. The primary key is an auto-increment integer and the only column
                ' declared non-nullable, which is why its property reads a plain Integer with no
                ' HasValue companion and why Insert leaves it for the database to assign.
                colvarPkComunicacaoFaltas.ColumnName = "PK_ComunicacaoFaltas"
                colvarPkComunicacaoFaltas.DataType = DbType.Int32
                colvarPkComunicacaoFaltas.MaxLength = 0
                colvarPkComunicacaoFaltas.AutoIncrement = True
                colvarPkComunicacaoFaltas.IsNullable = False
                colvarPkComunicacaoFaltas.IsPrimaryKey = True
                colvarPkComunicacaoFaltas.IsForeignKey = False
                colvarPkComunicacaoFaltas.IsReadOnly = False
                tblSchema.Columns.Add(colvarPkComunicacaoFaltas)

                ' Index 1. Despite the FK_ prefix, this column, like FK_ClassificacaoFalta and
                ' FK_DocenteRecebeuPlano further down, is declared with IsForeignKey False, so the
                ' schema records no link to another table and the value is handled as an ordinary
                ' nullable integer.
                Dim colvarFkFuncionario As New TableSchema.TableColumn(tblSchema)
                colvarFkFuncionario.ColumnName = "FK_Funcionario"
                colvarFkFuncionario.DataType = DbType.Int32
                colvarFkFuncionario.MaxLength = 0
                colvarFkFuncionario.AutoIncrement = False
                colvarFkFuncionario.IsNullable = True
                colvarFkFuncionario.IsPrimaryKey = False
                colvarFkFuncionario.IsForeignKey = False
                colvarFkFuncionario.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkFuncionario)

                ' Index 2. Text columns use DbType.AnsiString with MaxLength as the bound; most
                ' allow 255 characters, while CedulaMedico, NumConvencao, Autorizacao, Despacho
                ' and CSaudeCodigo allow 50 and ObservacoesAutorizacao allows 500.
                Dim colvarTipoFalta As New TableSchema.TableColumn(tblSchema)
                colvarTipoFalta.ColumnName = "TipoFalta"
                colvarTipoFalta.DataType = DbType.AnsiString
                colvarTipoFalta.MaxLength = 255
                colvarTipoFalta.AutoIncrement = False
                colvarTipoFalta.IsNullable = True
                colvarTipoFalta.IsPrimaryKey = False
                colvarTipoFalta.IsForeignKey = False
                colvarTipoFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarTipoFalta)

                Dim colvarMotivoFalta As New TableSchema.TableColumn(tblSchema)
                colvarMotivoFalta.ColumnName = "MotivoFalta"
                colvarMotivoFalta.DataType = DbType.AnsiString
                colvarMotivoFalta.MaxLength = 255
                colvarMotivoFalta.AutoIncrement = False
                colvarMotivoFalta.IsNullable = True
                colvarMotivoFalta.IsPrimaryKey = False
                colvarMotivoFalta.IsForeignKey = False
                colvarMotivoFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarMotivoFalta)

                ' Index 4. Date, integer and boolean columns all carry MaxLength 0 because a
                ' length only applies to text. Every date column here is nullable, and the
                ' matching property getters turn a null into a 1 January 1900 placeholder.
                Dim colvarDiaFalta As New TableSchema.TableColumn(tblSchema)
                colvarDiaFalta.ColumnName = "DiaFalta"
                colvarDiaFalta.DataType = DbType.DateTime
                colvarDiaFalta.MaxLength = 0
                colvarDiaFalta.AutoIncrement = False
                colvarDiaFalta.IsNullable = True
                colvarDiaFalta.IsPrimaryKey = False
                colvarDiaFalta.IsForeignKey = False
                colvarDiaFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarDiaFalta)

                ' Indexes 5, 6 and 7 hold three separate nullable integers (NumDias, Tempos,
                ' Horas); nothing in this class links them or checks one against another.
                Dim colvarNumDias As New TableSchema.TableColumn(tblSchema)
                colvarNumDias.ColumnName = "NumDias"
                colvarNumDias.DataType = DbType.Int32
                colvarNumDias.MaxLength = 0
                colvarNumDias.AutoIncrement = False
                colvarNumDias.IsNullable = True
                colvarNumDias.IsPrimaryKey = False
                colvarNumDias.IsForeignKey = False
                colvarNumDias.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumDias)

                Dim colvarTempos As New TableSchema.TableColumn(tblSchema)
                colvarTempos.ColumnName = "Tempos"
                colvarTempos.DataType = DbType.Int32
                colvarTempos.MaxLength = 0
                colvarTempos.AutoIncrement = False
                colvarTempos.IsNullable = True
                colvarTempos.IsPrimaryKey = False
                colvarTempos.IsForeignKey = False
                colvarTempos.IsReadOnly = False
                tblSchema.Columns.Add(colvarTempos)

                Dim colvarHoras As New TableSchema.TableColumn(tblSchema)
                colvarHoras.ColumnName = "Horas"
                colvarHoras.DataType = DbType.Int32
                colvarHoras.MaxLength = 0
                colvarHoras.AutoIncrement = False
                colvarHoras.IsNullable = True
                colvarHoras.IsPrimaryKey = False
                colvarHoras.IsForeignKey = False
                colvarHoras.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoras)

                ' Index 8; MeioDia, EntregouPlano (10), SegFaltaDia (19) and
                ' FaltaMarcadaSecretaria (20) are nullable booleans, so each has three states in
                ' the database (true, false, null) but only two through its typed property.
                Dim colvarMeioDia As New TableSchema.TableColumn(tblSchema)
                colvarMeioDia.ColumnName = "MeioDia"
                colvarMeioDia.DataType = DbType.Boolean
                colvarMeioDia.MaxLength = 0
                colvarMeioDia.AutoIncrement = False
                colvarMeioDia.IsNullable = True
                colvarMeioDia.IsPrimaryKey = False
                colvarMeioDia.IsForeignKey = False
                colvarMeioDia.IsReadOnly = False
                tblSchema.Columns.Add(colvarMeioDia)

                Dim colvarHoraDisciplina As New TableSchema.TableColumn(tblSchema)
                colvarHoraDisciplina.ColumnName = "HoraDisciplina"
                colvarHoraDisciplina.DataType = DbType.AnsiString
                colvarHoraDisciplina.MaxLength = 255
                colvarHoraDisciplina.AutoIncrement = False
                colvarHoraDisciplina.IsNullable = True
                colvarHoraDisciplina.IsPrimaryKey = False
                colvarHoraDisciplina.IsForeignKey = False
                colvarHoraDisciplina.IsReadOnly = False
                tblSchema.Columns.Add(colvarHoraDisciplina)

                Dim colvarEntregouPlano As New TableSchema.TableColumn(tblSchema)
                colvarEntregouPlano.ColumnName = "EntregouPlano"
                colvarEntregouPlano.DataType = DbType.Boolean
                colvarEntregouPlano.MaxLength = 0
                colvarEntregouPlano.AutoIncrement = False
                colvarEntregouPlano.IsNullable = True
                colvarEntregouPlano.IsPrimaryKey = False
                colvarEntregouPlano.IsForeignKey = False
                colvarEntregouPlano.IsReadOnly = False
                tblSchema.Columns.Add(colvarEntregouPlano)

                ' Index 11. A plain nullable integer, distinct from the auto-increment key at
                ' index 0; the schema gives it no key role.
                Dim colvarIDFalta As New TableSchema.TableColumn(tblSchema)
                colvarIDFalta.ColumnName = "IDFalta"
                colvarIDFalta.DataType = DbType.Int32
                colvarIDFalta.MaxLength = 0
                colvarIDFalta.AutoIncrement = False
                colvarIDFalta.IsNullable = True
                colvarIDFalta.IsPrimaryKey = False
                colvarIDFalta.IsForeignKey = False
                colvarIDFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarIDFalta)

                Dim colvarCedulaMedico As New TableSchema.TableColumn(tblSchema)
                colvarCedulaMedico.ColumnName = "CedulaMedico"
                colvarCedulaMedico.DataType = DbType.AnsiString
                colvarCedulaMedico.MaxLength = 50
                colvarCedulaMedico.AutoIncrement = False
                colvarCedulaMedico.IsNullable = True
                colvarCedulaMedico.IsPrimaryKey = False
                colvarCedulaMedico.IsForeignKey = False
                colvarCedulaMedico.IsReadOnly = False
                tblSchema.Columns.Add(colvarCedulaMedico)

                Dim colvarConvencao As New TableSchema.TableColumn(tblSchema)
                colvarConvencao.ColumnName = "Convencao"
                colvarConvencao.DataType = DbType.Int32
                colvarConvencao.MaxLength = 0
                colvarConvencao.AutoIncrement = False
                colvarConvencao.IsNullable = True
                colvarConvencao.IsPrimaryKey = False
                colvarConvencao.IsForeignKey = False
                colvarConvencao.IsReadOnly = False
                tblSchema.Columns.Add(colvarConvencao)

                Dim colvarNumConvencao As New TableSchema.TableColumn(tblSchema)
                colvarNumConvencao.ColumnName = "NumConvencao"
                colvarNumConvencao.DataType = DbType.AnsiString
                colvarNumConvencao.MaxLength = 50
                colvarNumConvencao.AutoIncrement = False
                colvarNumConvencao.IsNullable = True
                colvarNumConvencao.IsPrimaryKey = False
                colvarNumConvencao.IsForeignKey = False
                colvarNumConvencao.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumConvencao)

                Dim colvarAutorizacao As New TableSchema.TableColumn(tblSchema)
                colvarAutorizacao.ColumnName = "Autorizacao"
                colvarAutorizacao.DataType = DbType.AnsiString
                colvarAutorizacao.MaxLength = 50
                colvarAutorizacao.AutoIncrement = False
                colvarAutorizacao.IsNullable = True
                colvarAutorizacao.IsPrimaryKey = False
                colvarAutorizacao.IsForeignKey = False
                colvarAutorizacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarAutorizacao)

                Dim colvarDespacho As New TableSchema.TableColumn(tblSchema)
                colvarDespacho.ColumnName = "Despacho"
                colvarDespacho.DataType = DbType.AnsiString
                colvarDespacho.MaxLength = 50
                colvarDespacho.AutoIncrement = False
                colvarDespacho.IsNullable = True
                colvarDespacho.IsPrimaryKey = False
                colvarDespacho.IsForeignKey = False
                colvarDespacho.IsReadOnly = False
                tblSchema.Columns.Add(colvarDespacho)

                Dim colvarDataDespacho As New TableSchema.TableColumn(tblSchema)
                colvarDataDespacho.ColumnName = "DataDespacho"
                colvarDataDespacho.DataType = DbType.DateTime
                colvarDataDespacho.MaxLength = 0
                colvarDataDespacho.AutoIncrement = False
                colvarDataDespacho.IsNullable = True
                colvarDataDespacho.IsPrimaryKey = False
                colvarDataDespacho.IsForeignKey = False
                colvarDataDespacho.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataDespacho)

                ' Index 18. MaxLength Integer.MaxValue marks this as effectively unbounded text,
                ' unlike every other text column here, whose limit is 50, 255 or 500 characters.
                Dim colvarObservacoes As New TableSchema.TableColumn(tblSchema)
                colvarObservacoes.ColumnName = "Observacoes"
                colvarObservacoes.DataType = DbType.AnsiString
                colvarObservacoes.MaxLength = Integer.MaxValue
                colvarObservacoes.AutoIncrement = False
                colvarObservacoes.IsNullable = True
                colvarObservacoes.IsPrimaryKey = False
                colvarObservacoes.IsForeignKey = False
                colvarObservacoes.IsReadOnly = False
                tblSchema.Columns.Add(colvarObservacoes)

                Dim colvarSegFaltaDia As New TableSchema.TableColumn(tblSchema)
                colvarSegFaltaDia.ColumnName = "SegFaltaDia"
                colvarSegFaltaDia.DataType = DbType.Boolean
                colvarSegFaltaDia.MaxLength = 0
                colvarSegFaltaDia.AutoIncrement = False
                colvarSegFaltaDia.IsNullable = True
                colvarSegFaltaDia.IsPrimaryKey = False
                colvarSegFaltaDia.IsForeignKey = False
                colvarSegFaltaDia.IsReadOnly = False
                tblSchema.Columns.Add(colvarSegFaltaDia)

                Dim colvarFaltaMarcadaSecretaria As New TableSchema.TableColumn(tblSchema)
                colvarFaltaMarcadaSecretaria.ColumnName = "FaltaMarcadaSecretaria"
                colvarFaltaMarcadaSecretaria.DataType = DbType.Boolean
                colvarFaltaMarcadaSecretaria.MaxLength = 0
                colvarFaltaMarcadaSecretaria.AutoIncrement = False
                colvarFaltaMarcadaSecretaria.IsNullable = True
                colvarFaltaMarcadaSecretaria.IsPrimaryKey = False
                colvarFaltaMarcadaSecretaria.IsForeignKey = False
                colvarFaltaMarcadaSecretaria.IsReadOnly = False
                tblSchema.Columns.Add(colvarFaltaMarcadaSecretaria)

                Dim colvarGrupoComunicacao As New TableSchema.TableColumn(tblSchema)
                colvarGrupoComunicacao.ColumnName = "GrupoComunicacao"
                colvarGrupoComunicacao.DataType = DbType.Int32
                colvarGrupoComunicacao.MaxLength = 0
                colvarGrupoComunicacao.AutoIncrement = False
                colvarGrupoComunicacao.IsNullable = True
                colvarGrupoComunicacao.IsPrimaryKey = False
                colvarGrupoComunicacao.IsForeignKey = False
                colvarGrupoComunicacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarGrupoComunicacao)

                ' Indexes 22 to 25 are CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. In this
                ' schema they are ordinary nullable columns, and Insert and Update copy them
                ' straight from their arguments.
                Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDataAutorizacao As New TableSchema.TableColumn(tblSchema)
                colvarDataAutorizacao.ColumnName = "DataAutorizacao"
                colvarDataAutorizacao.DataType = DbType.DateTime
                colvarDataAutorizacao.MaxLength = 0
                colvarDataAutorizacao.AutoIncrement = False
                colvarDataAutorizacao.IsNullable = True
                colvarDataAutorizacao.IsPrimaryKey = False
                colvarDataAutorizacao.IsForeignKey = False
                colvarDataAutorizacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataAutorizacao)

                ' Index 27 is the only text column limited to 500 characters.
                Dim colvarObservacoesAutorizacao As New TableSchema.TableColumn(tblSchema)
                colvarObservacoesAutorizacao.ColumnName = "ObservacoesAutorizacao"
                colvarObservacoesAutorizacao.DataType = DbType.AnsiString
                colvarObservacoesAutorizacao.MaxLength = 500
                colvarObservacoesAutorizacao.AutoIncrement = False
                colvarObservacoesAutorizacao.IsNullable = True
                colvarObservacoesAutorizacao.IsPrimaryKey = False
                colvarObservacoesAutorizacao.IsForeignKey = False
                colvarObservacoesAutorizacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarObservacoesAutorizacao)

                ' Indexes 28 and 29 are again FK_-prefixed integers declared nullable and not as
                ' foreign keys.
                Dim colvarFkClassificacaoFalta As New TableSchema.TableColumn(tblSchema)
                colvarFkClassificacaoFalta.ColumnName = "FK_ClassificacaoFalta"
                colvarFkClassificacaoFalta.DataType = DbType.Int32
                colvarFkClassificacaoFalta.MaxLength = 0
                colvarFkClassificacaoFalta.AutoIncrement = False
                colvarFkClassificacaoFalta.IsNullable = True
                colvarFkClassificacaoFalta.IsPrimaryKey = False
                colvarFkClassificacaoFalta.IsForeignKey = False
                colvarFkClassificacaoFalta.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkClassificacaoFalta)

                Dim colvarFkDocenteRecebeuPlano As New TableSchema.TableColumn(tblSchema)
                colvarFkDocenteRecebeuPlano.ColumnName = "FK_DocenteRecebeuPlano"
                colvarFkDocenteRecebeuPlano.DataType = DbType.Int32
                colvarFkDocenteRecebeuPlano.MaxLength = 0
                colvarFkDocenteRecebeuPlano.AutoIncrement = False
                colvarFkDocenteRecebeuPlano.IsNullable = True
                colvarFkDocenteRecebeuPlano.IsPrimaryKey = False
                colvarFkDocenteRecebeuPlano.IsForeignKey = False
                colvarFkDocenteRecebeuPlano.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkDocenteRecebeuPlano)

                ' Indexes 30 and 31 pair a 50-character code column with a 255-character
                ' description column.
                Dim colvarCSaudeCodigo As New TableSchema.TableColumn(tblSchema)
                colvarCSaudeCodigo.ColumnName = "CSaudeCodigo"
                colvarCSaudeCodigo.DataType = DbType.AnsiString
                colvarCSaudeCodigo.MaxLength = 50
                colvarCSaudeCodigo.AutoIncrement = False
                colvarCSaudeCodigo.IsNullable = True
                colvarCSaudeCodigo.IsPrimaryKey = False
                colvarCSaudeCodigo.IsForeignKey = False
                colvarCSaudeCodigo.IsReadOnly = False
                tblSchema.Columns.Add(colvarCSaudeCodigo)

                Dim colvarCSaudeDescricao As New TableSchema.TableColumn(tblSchema)
                colvarCSaudeDescricao.ColumnName = "CSaudeDescricao"
                colvarCSaudeDescricao.DataType = DbType.AnsiString
                colvarCSaudeDescricao.MaxLength = 255
                colvarCSaudeDescricao.AutoIncrement = False
                colvarCSaudeDescricao.IsNullable = True
                colvarCSaudeDescricao.IsPrimaryKey = False
                colvarCSaudeDescricao.IsForeignKey = False
                colvarCSaudeDescricao.IsReadOnly = False
                tblSchema.Columns.Add(colvarCSaudeDescricao)

                Dim colvarObservacoesDespacho As New TableSchema.TableColumn(tblSchema)
                colvarObservacoesDespacho.ColumnName = "ObservacoesDespacho"
                colvarObservacoesDespacho.DataType = DbType.AnsiString
                colvarObservacoesDespacho.MaxLength = 255
                colvarObservacoesDespacho.AutoIncrement = False
                colvarObservacoesDespacho.IsNullable = True
                colvarObservacoesDespacho.IsPrimaryKey = False
                colvarObservacoesDespacho.IsForeignKey = False
                colvarObservacoesDespacho.IsReadOnly = False
                tblSchema.Columns.Add(colvarObservacoesDespacho)

                Dim colvarUtilizadorAutorizacao As New TableSchema.TableColumn(tblSchema)
                colvarUtilizadorAutorizacao.ColumnName = "UtilizadorAutorizacao"
                colvarUtilizadorAutorizacao.DataType = DbType.AnsiString
                colvarUtilizadorAutorizacao.MaxLength = 255
                colvarUtilizadorAutorizacao.AutoIncrement = False
                colvarUtilizadorAutorizacao.IsNullable = True
                colvarUtilizadorAutorizacao.IsPrimaryKey = False
                colvarUtilizadorAutorizacao.IsForeignKey = False
                colvarUtilizadorAutorizacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarUtilizadorAutorizacao)

                Dim colvarUtilizadorDespacho As New TableSchema.TableColumn(tblSchema)
                colvarUtilizadorDespacho.ColumnName = "UtilizadorDespacho"
                colvarUtilizadorDespacho.DataType = DbType.AnsiString
                colvarUtilizadorDespacho.MaxLength = 255
                colvarUtilizadorDespacho.AutoIncrement = False
                colvarUtilizadorDespacho.IsNullable = True
                colvarUtilizadorDespacho.IsPrimaryKey = False
                colvarUtilizadorDespacho.IsForeignKey = False
                colvarUtilizadorDespacho.IsReadOnly = False
                tblSchema.Columns.Add(colvarUtilizadorDespacho)

                ' Index 35, the last column; UtilizadorSAColumn depends on this staying the 36th
                ' Add call.
                Dim colvarUtilizadorSA As New TableSchema.TableColumn(tblSchema)
                colvarUtilizadorSA.ColumnName = "UtilizadorSA"
                colvarUtilizadorSA.DataType = DbType.AnsiString
                colvarUtilizadorSA.MaxLength = 255
                colvarUtilizadorSA.AutoIncrement = False
                colvarUtilizadorSA.IsNullable = True
                colvarUtilizadorSA.IsPrimaryKey = False
                colvarUtilizadorSA.IsForeignKey = False
                colvarUtilizadorSA.IsReadOnly = False
                tblSchema.Columns.Add(colvarUtilizadorSA)

                ' Assigned only after every column has been added, so once Schema sees a
                ' non-Nothing BaseSchema it is the complete table; this assignment is also what
                ' ends the lazy-build check in Schema.
                BaseSchema = tblSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ComunicacaoFaltas", tblSchema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Starts a SubSonic Query over this table. Going through Schema rather than BaseSchema
        ''' builds the description first if needed, so a query can be created before any instance
        ''' exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' The key is read as a plain Integer, matching its non-nullable auto-increment column.
        ''' Update sets it explicitly to choose the row to change; Insert never assigns it.
        ''' </summary>
        <XmlAttribute("Pk_ComunicacaoFaltas")> _
        Public Property Pk_ComunicacaoFaltas() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ComunicacaoFaltas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ComunicacaoFaltas, value)
            End Set
        End Property


        ''' <summary>
        ''' Nullable integer pattern, used by every Integer property below except the key: the
        ''' getter reads an Integer? and, when the column is null, returns Nothing, which VB
        ''' converts to 0 for an Integer. A null FK_Funcionario and a stored 0 therefore both read
        ''' as 0; Fk_FuncionarioHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("Fk_Funcionario")> _
        Public Property Fk_Funcionario() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Funcionario)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                ' Setting always stores a real integer; in this class the only way to write a
                ' database null here is Fk_FuncionarioHasValue = False.
                SetColumnValue(Columns.Fk_Funcionario, value)
            End Set
        End Property

        ''' <summary>
        ''' Marked XmlIgnore so only the value attribute is serialised; a row with a null
        ''' FK_Funcionario therefore appears in XML with the value 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FuncionarioHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Funcionario)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setter rules: False clears the column to null; True on a column that already has
                ' a value changes nothing; True on a null column writes 0. Example: null, then
                ' True gives 0 and HasValue reads True; a column holding 7 still holds 7 after
                ' True.
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Funcionario)
                If value = False Then
                    SetColumnValue(Columns.Fk_Funcionario, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_Funcionario, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' String properties pass values straight through: a null column reads as Nothing and
        ''' Nothing written here is handed to SetColumnValue unchanged, so no HasValue companion is
        ''' needed. The property does not check length; the schema's MaxLength is the only bound
        ''' declared.
        ''' </summary>
        <XmlAttribute("TipoFalta")> _
        Public Property TipoFalta() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoFalta)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoFalta, value)
            End Set
        End Property

        <XmlAttribute("MotivoFalta")> _
        Public Property MotivoFalta() As String
            Get
                Return GetColumnValue(Of String)(Columns.MotivoFalta)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.MotivoFalta, value)
            End Set
        End Property

        ''' <summary>
        ''' Date pattern, also used by DataDespacho, CreatedOn, ModifiedOn and DataAutorizacao: a
        ''' null column reads as 1 January 1900 instead of Date's own default.
        ''' </summary>
        <XmlAttribute("DiaFalta")> _
        Public Property DiaFalta() As Date
            Get
                Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DiaFalta)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    ' Because DiaFaltaHasValue = True on a null column stores this same date, a
                    ' stored 1900-01-01 and a null both come back from DiaFalta as 1900-01-01;
                    ' only DiaFaltaHasValue distinguishes them.
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DiaFalta, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiaFaltaHasValue() As Boolean
            Get
                ' Tests the raw nullable value, not the placeholder, so it returns False for a
                ' null column and True for any stored date, including 1900-01-01.
                Dim temp = GetColumnValue(Of Date?)(Columns.DiaFalta)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Date?)(Columns.DiaFalta)
                If value = False Then
                    SetColumnValue(Columns.DiaFalta, Nothing)
                ElseIf value And temp Is Nothing Then
                    ' Writes the same placeholder the getter returns, so after HasValue = True on
                    ' a null column DiaFalta still reads 1900-01-01, but now from stored data, and
                    ' HasValue reads True.
                    SetColumnValue(Columns.DiaFalta, New Date(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Example of the integer pattern: a row with NumDias null and a row with NumDias 0 both
        ''' give NumDias = 0, while NumDiasHasValue gives False for the first and True for the
        ''' second.
        ''' </summary>
        <XmlAttribute("NumDias")> _
        Public Property NumDias() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.NumDias)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumDias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumDiasHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.NumDias)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.NumDias)
                If value = False Then
                    SetColumnValue(Columns.NumDias, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.NumDias, 0)
                End If
            End Set
        End Property


        <XmlAttribute("Tempos")> _
        Public Property Tempos() As Integer
            Get
                ' Same integer handling as NumDias; writing Tempos = 0 stores a real zero, whereas
                ' TemposHasValue = False is what stores null.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Tempos)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Tempos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TemposHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Tempos)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.Tempos)
                If value = False Then
                    SetColumnValue(Columns.Tempos, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Tempos, 0)
                End If
            End Set
        End Property


        <XmlAttribute("Horas")> _
        Public Property Horas() As Integer
            Get
                ' Reading Horas on a row where it was never filled returns 0 without error, so
                ' callers that sum hours should check HorasHasValue if null and zero must differ.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Horas)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Horas, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property HorasHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Horas)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.Horas)
                If value = False Then
                    SetColumnValue(Columns.Horas, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Horas, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Boolean pattern: a null column returns Nothing, which VB turns into False, so null and
        ''' false read alike and XML output shows false for both; MeioDiaHasValue keeps the three
        ''' database states apart.
        ''' </summary>
        <XmlAttribute("MeioDia")> _
        Public Property MeioDia() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.MeioDia)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.MeioDia, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MeioDiaHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Boolean?)(Columns.MeioDia)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Boolean?)(Columns.MeioDia)
                If value = False Then
                    SetColumnValue(Columns.MeioDia, Nothing)
                ElseIf value And temp Is Nothing Then
                    ' HasValue = True on a null flag stores False, so MeioDia still reads False
                    ' but MeioDiaHasValue now reads True.
                    SetColumnValue(Columns.MeioDia, False)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Held as text of up to 255 characters, not as a time or numeric type; the property
        ''' neither parses nor checks the content.
        ''' </summary>
        <XmlAttribute("HoraDisciplina")> _
        Public Property HoraDisciplina() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraDisciplina)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraDisciplina, value)
            End Set
        End Property

        <XmlAttribute("EntregouPlano")> _
        Public Property EntregouPlano() As Boolean
            Get
                ' Same three-state boolean handling as MeioDia: null and False both read as False
                ' here.
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.EntregouPlano)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EntregouPlano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property EntregouPlanoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Boolean?)(Columns.EntregouPlano)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Boolean?)(Columns.EntregouPlano)
                If value = False Then
                    SetColumnValue(Columns.EntregouPlano, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.EntregouPlano, False)
                End If
            End Set
        End Property


        ''' <summary>
        ''' An ordinary nullable integer separate from the primary key; a missing value reads as 0,
        ''' which is also a storable value, so check IDFaltaHasValue before treating 0 as absent.
        ''' </summary>
        <XmlAttribute("IDFalta")> _
        Public Property IDFalta() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.IDFalta)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDFalta, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IDFaltaHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.IDFalta)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.IDFalta)
                If value = False Then
                    SetColumnValue(Columns.IDFalta, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.IDFalta, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' The schema limits this column to 50 characters, but the setter passes longer strings on
        ''' unchanged.
        ''' </summary>
        <XmlAttribute("CedulaMedico")> _
        Public Property CedulaMedico() As String
            Get
                Return GetColumnValue(Of String)(Columns.CedulaMedico)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CedulaMedico, value)
            End Set
        End Property

        <XmlAttribute("Convencao")> _
        Public Property Convencao() As Integer
            Get
                ' Integer pattern again; Convencao is numeric while the related-looking
                ' NumConvencao below is 50-character text, and the schema ties the two together in
                ' no way.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Convencao)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Convencao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ConvencaoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Convencao)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.Convencao)
                If value = False Then
                    SetColumnValue(Columns.Convencao, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Convencao, 0)
                End If
            End Set
        End Property


        <XmlAttribute("NumConvencao")> _
        Public Property NumConvencao() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumConvencao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NumConvencao, value)
            End Set
        End Property

        ''' <summary>
        ''' Autorizacao and Despacho are 50-character text columns read and written without
        ''' conversion.
        ''' </summary>
        <XmlAttribute("Autorizacao")> _
        Public Property Autorizacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Autorizacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Autorizacao, value)
            End Set
        End Property

        <XmlAttribute("Despacho")> _
        Public Property Despacho() As String
            Get
                Return GetColumnValue(Of String)(Columns.Despacho)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Despacho, value)
            End Set
        End Property

        ''' <summary>
        ''' Example: a row with DataDespacho null gives DataDespacho = 1900-01-01 and
        ''' DataDespachoHasValue = False; setting DataDespachoHasValue = False on a dated row
        ''' returns it to exactly that state.
        ''' </summary>
        <XmlAttribute("DataDespacho")> _
        Public Property DataDespacho() As Date
            Get
                Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DataDespacho)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataDespacho, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataDespachoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Date?)(Columns.DataDespacho)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Date?)(Columns.DataDespacho)
                If value = False Then
                    SetColumnValue(Columns.DataDespacho, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.DataDespacho, New Date(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' The unbounded text column (MaxLength Integer.MaxValue); like the other strings it reads
        ''' as Nothing when null.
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

        <XmlAttribute("SegFaltaDia")> _
        Public Property SegFaltaDia() As Boolean
            Get
                ' Boolean pattern; a null SegFaltaDia reads False, and SegFaltaDiaHasValue = True
                ' on a null column stores False.
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.SegFaltaDia)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.SegFaltaDia, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property SegFaltaDiaHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Boolean?)(Columns.SegFaltaDia)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Boolean?)(Columns.SegFaltaDia)
                If value = False Then
                    SetColumnValue(Columns.SegFaltaDia, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.SegFaltaDia, False)
                End If
            End Set
        End Property


        <XmlAttribute("FaltaMarcadaSecretaria")> _
        Public Property FaltaMarcadaSecretaria() As Boolean
            Get
                ' Boolean pattern; to record this flag as unknown rather than False, set
                ' FaltaMarcadaSecretariaHasValue = False instead of assigning False here.
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaMarcadaSecretaria)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FaltaMarcadaSecretaria, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property FaltaMarcadaSecretariaHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Boolean?)(Columns.FaltaMarcadaSecretaria)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Boolean?)(Columns.FaltaMarcadaSecretaria)
                If value = False Then
                    SetColumnValue(Columns.FaltaMarcadaSecretaria, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.FaltaMarcadaSecretaria, False)
                End If
            End Set
        End Property


        <XmlAttribute("GrupoComunicacao")> _
        Public Property GrupoComunicacao() As Integer
            Get
                ' Integer pattern; null reads as 0, and GrupoComunicacaoHasValue = True on a null
                ' column stores 0.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.GrupoComunicacao)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.GrupoComunicacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property GrupoComunicacaoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.GrupoComunicacao)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.GrupoComunicacao)
                If value = False Then
                    SetColumnValue(Columns.GrupoComunicacao, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.GrupoComunicacao, 0)
                End If
            End Set
        End Property


        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                ' Audit date with no special handling in this class: nothing here fills it
                ' automatically, Insert and Update copy it from their arguments, and a null reads
                ' as 1900-01-01.
                Dim temp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Plain text column; this property does not read the user name that Insert and Update pass
        ''' to Save, so the two can differ.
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

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                ' Same date pattern as CreatedOn; a null ModifiedOn reads as 1900-01-01 and
                ' ModifiedOnHasValue = True stores that date.
                Dim temp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

        <XmlAttribute("DataAutorizacao")> _
        Public Property DataAutorizacao() As Date
            Get
                ' Date pattern; DataAutorizacaoHasValue is the only reliable test for whether an
                ' authorisation date was stored, since the getter fills nulls with 1900-01-01.
                Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DataAutorizacao)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataAutorizacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataAutorizacaoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Date?)(Columns.DataAutorizacao)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Date?)(Columns.DataAutorizacao)
                If value = False Then
                    SetColumnValue(Columns.DataAutorizacao, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.DataAutorizacao, New Date(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' The 500-character text column; no length check is made here.
        ''' </summary>
        <XmlAttribute("ObservacoesAutorizacao")> _
        Public Property ObservacoesAutorizacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.ObservacoesAutorizacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ObservacoesAutorizacao, value)
            End Set
        End Property

        <XmlAttribute("Fk_ClassificacaoFalta")> _
        Public Property Fk_ClassificacaoFalta() As Integer
            Get
                ' Integer pattern; although named FK_, the value is not checked against any other
                ' table by this class, and a null reads as 0.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ClassificacaoFalta)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ClassificacaoFalta, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_ClassificacaoFaltaHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_ClassificacaoFalta)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_ClassificacaoFalta)
                If value = False Then
                    SetColumnValue(Columns.Fk_ClassificacaoFalta, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_ClassificacaoFalta, 0)
                End If
            End Set
        End Property


        <XmlAttribute("Fk_DocenteRecebeuPlano")> _
        Public Property Fk_DocenteRecebeuPlano() As Integer
            Get
                ' Integer pattern as for Fk_ClassificacaoFalta; Fk_DocenteRecebeuPlanoHasValue =
                ' False is how to store null.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_DocenteRecebeuPlano)
                If temp.HasValue Then
                    Return temp.Value
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_DocenteRecebeuPlano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_DocenteRecebeuPlanoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_DocenteRecebeuPlano)
                If temp IsNot Nothing Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_DocenteRecebeuPlano)
                If value = False Then
                    SetColumnValue(Columns.Fk_DocenteRecebeuPlano, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_DocenteRecebeuPlano, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' CSaudeCodigo (50 characters) and CSaudeDescricao (255) are independent text columns;
        ''' setting one does not touch the other.
        ''' </summary>
        <XmlAttribute("CSaudeCodigo")> _
        Public Property CSaudeCodigo() As String
            Get
                Return GetColumnValue(Of String)(Columns.CSaudeCodigo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CSaudeCodigo, value)
            End Set
        End Property

        <XmlAttribute("CSaudeDescricao")> _
        Public Property CSaudeDescricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.CSaudeDescricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CSaudeDescricao, value)
            End Set
        End Property

        <XmlAttribute("ObservacoesDespacho")> _
        Public Property ObservacoesDespacho() As String
            Get
                Return GetColumnValue(Of String)(Columns.ObservacoesDespacho)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ObservacoesDespacho, value)
            End Set
        End Property

        ''' <summary>
        ''' The three Utilizador columns are 255-character text read and written as given.
        ''' </summary>
        <XmlAttribute("UtilizadorAutorizacao")> _
        Public Property UtilizadorAutorizacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.UtilizadorAutorizacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.UtilizadorAutorizacao, value)
            End Set
        End Property

        <XmlAttribute("UtilizadorDespacho")> _
        Public Property UtilizadorDespacho() As String
            Get
                Return GetColumnValue(Of String)(Columns.UtilizadorDespacho)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.UtilizadorDespacho, value)
            End Set
        End Property

        <XmlAttribute("UtilizadorSA")> _
        Public Property UtilizadorSA() As String
            Get
                Return GetColumnValue(Of String)(Columns.UtilizadorSA)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.UtilizadorSA, value)
            End Set
        End Property

#End Region

#Region "Insert Overload Method"

        ''' <summary>
        ''' Creates and saves one new row from one value per column except the key, which the
        ''' database generates. The integer, boolean and date parameters are not nullable, so each
        ''' such column is written with a real value: passing 0 or False stores 0 or False, and
        ''' Nothing for a Date argument arrives as Date.MinValue. Only string columns can be left
        ''' null, by passing Nothing. The new key is not returned.
        ''' </summary>
        Public Shared Sub Insert( _
                ByVal varFk_Funcionario As Integer, ByVal varTipoFalta As String, ByVal varMotivoFalta As String, ByVal varDiaFalta As Date, ByVal varNumDias As Integer, ByVal varTempos As Integer, ByVal varHoras As Integer, ByVal varMeioDia As Boolean, ByVal varHoraDisciplina As String, ByVal varEntregouPlano As Boolean, ByVal varIDFalta As Integer, ByVal varCedulaMedico As String, ByVal varConvencao As Integer, ByVal varNumConvencao As String, ByVal varAutorizacao As String, ByVal varDespacho As String, ByVal varDataDespacho As Date, ByVal varObservacoes As String, ByVal varSegFaltaDia As Boolean, ByVal varFaltaMarcadaSecretaria As Boolean, ByVal varGrupoComunicacao As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDataAutorizacao As Date, ByVal varObservacoesAutorizacao As String, ByVal varFk_ClassificacaoFalta As Integer, ByVal varFk_DocenteRecebeuPlano As Integer, ByVal varCSaudeCodigo As String, ByVal varCSaudeDescricao As String, ByVal varObservacoesDespacho As String, ByVal varUtilizadorAutorizacao As String, ByVal varUtilizadorDespacho As String, ByVal varUtilizadorSA As String)
            ' The parameterless constructor applies defaults and marks the object new, which is
            ' what makes the Save below insert rather than update.
            Dim item As New ComunicacaoFalta()

            ' Assigning through the typed setters bypasses the HasValue logic, so even a 0 here
            ' becomes a stored value rather than a null.
            item.Fk_Funcionario = varFk_Funcionario

            item.TipoFalta = varTipoFalta

            item.MotivoFalta = varMotivoFalta

            ' A Date always arrives as a real value; passing the 1900-01-01 placeholder stores
            ' that date, which later reads the same as a null through DiaFalta.
            item.DiaFalta = varDiaFalta

            item.NumDias = varNumDias

            item.Tempos = varTempos

            item.Horas = varHoras

            item.MeioDia = varMeioDia

            item.HoraDisciplina = varHoraDisciplina

            item.EntregouPlano = varEntregouPlano

            item.IDFalta = varIDFalta

            item.CedulaMedico = varCedulaMedico

            item.Convencao = varConvencao

            item.NumConvencao = varNumConvencao

            item.Autorizacao = varAutorizacao

            item.Despacho = varDespacho

            item.DataDespacho = varDataDespacho

            item.Observacoes = varObservacoes

            item.SegFaltaDia = varSegFaltaDia

            item.FaltaMarcadaSecretaria = varFaltaMarcadaSecretaria

            item.GrupoComunicacao = varGrupoComunicacao

            ' CreatedOn and the other audit columns are written exactly as passed; this method
            ' does not stamp them itself.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DataAutorizacao = varDataAutorizacao

            item.ObservacoesAutorizacao = varObservacoesAutorizacao

            item.Fk_ClassificacaoFalta = varFk_ClassificacaoFalta

            item.Fk_DocenteRecebeuPlano = varFk_DocenteRecebeuPlano

            item.CSaudeCodigo = varCSaudeCodigo

            item.CSaudeDescricao = varCSaudeDescricao

            item.ObservacoesDespacho = varObservacoesDespacho

            item.UtilizadorAutorizacao = varUtilizadorAutorizacao

            item.UtilizadorDespacho = varUtilizadorDespacho

            item.UtilizadorSA = varUtilizadorSA

            ' Picks the name passed to Save: the current web request's user when
            ' HttpContext.Current exists, otherwise the principal attached to the running thread,
            ' as in code running outside a web request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Update Overload Method"

        ''' <summary>
        ''' Rewrites the row whose key is varPk_ComunicacaoFaltas without reading it first: a fresh
        ''' object is filled from the arguments and saved as existing. The values saved come only
        ''' from the arguments, so pass the current values of fields that should stay, including
        ''' CreatedOn and CreatedBy. As with Insert, the typed parameters cannot express null for
        ''' integer, boolean or date columns.
        ''' </summary>
        Public Shared Sub Update( _
                ByVal varPk_ComunicacaoFaltas As Integer, ByVal varFk_Funcionario As Integer, ByVal varTipoFalta As String, ByVal varMotivoFalta As String, ByVal varDiaFalta As Date, ByVal varNumDias As Integer, ByVal varTempos As Integer, ByVal varHoras As Integer, ByVal varMeioDia As Boolean, ByVal varHoraDisciplina As String, ByVal varEntregouPlano As Boolean, ByVal varIDFalta As Integer, ByVal varCedulaMedico As String, ByVal varConvencao As Integer, ByVal varNumConvencao As String, ByVal varAutorizacao As String, ByVal varDespacho As String, ByVal varDataDespacho As Date, ByVal varObservacoes As String, ByVal varSegFaltaDia As Boolean, ByVal varFaltaMarcadaSecretaria As Boolean, ByVal varGrupoComunicacao As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDataAutorizacao As Date, ByVal varObservacoesAutorizacao As String, ByVal varFk_ClassificacaoFalta As Integer, ByVal varFk_DocenteRecebeuPlano As Integer, ByVal varCSaudeCodigo As String, ByVal varCSaudeDescricao As String, ByVal varObservacoesDespacho As String, ByVal varUtilizadorAutorizacao As String, ByVal varUtilizadorDespacho As String, ByVal varUtilizadorSA As String)
            ' Starts as a new object via MarkNew; the flag is cleared further down, once every
            ' value is in place.
            Dim item As New ComunicacaoFalta()

            ' The key picks the row to change; nothing here checks that a row with this key
            ' exists.
            item.Pk_ComunicacaoFaltas = varPk_ComunicacaoFaltas

            item.Fk_Funcionario = varFk_Funcionario

            item.TipoFalta = varTipoFalta

            item.MotivoFalta = varMotivoFalta

            item.DiaFalta = varDiaFalta

            item.NumDias = varNumDias

            item.Tempos = varTempos

            item.Horas = varHoras

            item.MeioDia = varMeioDia

            item.HoraDisciplina = varHoraDisciplina

            item.EntregouPlano = varEntregouPlano

            item.IDFalta = varIDFalta

            item.CedulaMedico = varCedulaMedico

            item.Convencao = varConvencao

            item.NumConvencao = varNumConvencao

            item.Autorizacao = varAutorizacao

            item.Despacho = varDespacho

            item.DataDespacho = varDataDespacho

            item.Observacoes = varObservacoes

            item.SegFaltaDia = varSegFaltaDia

            item.FaltaMarcadaSecretaria = varFaltaMarcadaSecretaria

            item.GrupoComunicacao = varGrupoComunicacao

            ' CreatedOn and CreatedBy are overwritten with the arguments too, so passing
            ' placeholders here replaces the original creation data.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DataAutorizacao = varDataAutorizacao

            item.ObservacoesAutorizacao = varObservacoesAutorizacao

            item.Fk_ClassificacaoFalta = varFk_ClassificacaoFalta

            item.Fk_DocenteRecebeuPlano = varFk_DocenteRecebeuPlano

            item.CSaudeCodigo = varCSaudeCodigo

            item.CSaudeDescricao = varCSaudeDescricao

            item.ObservacoesDespacho = varObservacoesDespacho

            item.UtilizadorAutorizacao = varUtilizadorAutorizacao

            item.UtilizadorDespacho = varUtilizadorDespacho

            item.UtilizadorSA = varUtilizadorSA

            ' Clearing IsNew makes Save update the row keyed by Pk_ComunicacaoFaltas instead of
            ' inserting; without this line the call would add a new row.
            item.IsNew = False


            ' Same choice of user name as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Schema Accessor"

#Region "Structure Accessors"
        ''' <summary>
        ''' Positional accessors: each returns Schema.Columns at the index fixed by the Add order in
        ''' GetTableSchema, here 0 for PK_ComunicacaoFaltas. Reading Schema first builds the
        ''' description if it does not exist yet.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ComunicacaoFaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_FuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property TipoFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property MotivoFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        ''' <summary>
        ''' Index 4 works because DiaFalta is the fifth column added, after PK_ComunicacaoFaltas,
        ''' FK_Funcionario, TipoFalta and MotivoFalta; adding a column earlier in GetTableSchema
        ''' would make this return the wrong column without any error.
        ''' </summary>
        Public Shared ReadOnly Property DiaFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property NumDiasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        Public Shared ReadOnly Property TemposColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        Public Shared ReadOnly Property HorasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        Public Shared ReadOnly Property MeioDiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        Public Shared ReadOnly Property HoraDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        Public Shared ReadOnly Property EntregouPlanoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        Public Shared ReadOnly Property CedulaMedicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        Public Shared ReadOnly Property ConvencaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        Public Shared ReadOnly Property NumConvencaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        Public Shared ReadOnly Property AutorizacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        Public Shared ReadOnly Property DespachoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        Public Shared ReadOnly Property DataDespachoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        ''' <summary>
        ''' Index 18: Observacoes is the 19th Add call; its position, not its name, decides what
        ''' this returns.
        ''' </summary>
        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
        Public Shared ReadOnly Property SegFaltaDiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        Public Shared ReadOnly Property FaltaMarcadaSecretariaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
        Public Shared ReadOnly Property GrupoComunicacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
        ''' <summary>
        ''' Indexes 22 to 25 follow the four audit columns in the order CreatedOn, CreatedBy,
        ''' ModifiedOn, ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property
        Public Shared ReadOnly Property DataAutorizacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property
        Public Shared ReadOnly Property ObservacoesAutorizacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property
        ''' <summary>
        ''' Indexes 28 and 29 follow the two FK_ integers added right after ObservacoesAutorizacao.
        ''' </summary>
        Public Shared ReadOnly Property Fk_ClassificacaoFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_DocenteRecebeuPlanoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property
        Public Shared ReadOnly Property CSaudeCodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property
        Public Shared ReadOnly Property CSaudeDescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property
        Public Shared ReadOnly Property ObservacoesDespachoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property
        Public Shared ReadOnly Property UtilizadorAutorizacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(33)
            End Get
        End Property
        Public Shared ReadOnly Property UtilizadorDespachoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(34)
            End Get
        End Property
        ''' <summary>
        ''' 35 is the last index; the table has 36 columns, so no accessor may go higher.
        ''' </summary>
        Public Shared ReadOnly Property UtilizadorSAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(35)
            End Get
        End Property
#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the exact database column names used by every property getter and setter; each
        ''' string must match a ColumnName in GetTableSchema. Key columns keep their database
        ''' spelling (PK_, FK_) even though the member names use Pk_ and Fk_.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A VB Structure must declare at least one instance member, which is why this field
            ''' exists; everything the class reads from the structure is Shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are Shared fields rather than constants, so they can be reassigned at run
            ''' time; changing one would point the matching property at another column name.
            ''' </summary>
            Public Shared Pk_ComunicacaoFaltas As String = "PK_ComunicacaoFaltas"
            Public Shared Fk_Funcionario As String = "FK_Funcionario"
            Public Shared TipoFalta As String = "TipoFalta"
            Public Shared MotivoFalta As String = "MotivoFalta"
            Public Shared DiaFalta As String = "DiaFalta"
            Public Shared NumDias As String = "NumDias"
            Public Shared Tempos As String = "Tempos"
            Public Shared Horas As String = "Horas"
            Public Shared MeioDia As String = "MeioDia"
            Public Shared HoraDisciplina As String = "HoraDisciplina"
            Public Shared EntregouPlano As String = "EntregouPlano"
            Public Shared IDFalta As String = "IDFalta"
            Public Shared CedulaMedico As String = "CedulaMedico"
            Public Shared Convencao As String = "Convencao"
            Public Shared NumConvencao As String = "NumConvencao"
            Public Shared Autorizacao As String = "Autorizacao"
            Public Shared Despacho As String = "Despacho"
            Public Shared DataDespacho As String = "DataDespacho"
            Public Shared Observacoes As String = "Observacoes"
            Public Shared SegFaltaDia As String = "SegFaltaDia"
            Public Shared FaltaMarcadaSecretaria As String = "FaltaMarcadaSecretaria"
            Public Shared GrupoComunicacao As String = "GrupoComunicacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DataAutorizacao As String = "DataAutorizacao"
            Public Shared ObservacoesAutorizacao As String = "ObservacoesAutorizacao"
            ''' <summary>
            ''' Member Fk_ClassificacaoFalta maps to FK_ClassificacaoFalta: member names mirror the
            ''' properties, values mirror the database.
            ''' </summary>
            Public Shared Fk_ClassificacaoFalta As String = "FK_ClassificacaoFalta"
            Public Shared Fk_DocenteRecebeuPlano As String = "FK_DocenteRecebeuPlano"
            Public Shared CSaudeCodigo As String = "CSaudeCodigo"
            Public Shared CSaudeDescricao As String = "CSaudeDescricao"
            Public Shared ObservacoesDespacho As String = "ObservacoesDespacho"
            Public Shared UtilizadorAutorizacao As String = "UtilizadorAutorizacao"
            Public Shared UtilizadorDespacho As String = "UtilizadorDespacho"
            ''' <summary>
            ''' Last of the 36 names, matching index 35 and the UtilizadorSA property.
            ''' </summary>
            Public Shared UtilizadorSA As String = "UtilizadorSA"
        End Structure
#End Region
#End Region
    End Class
End Namespace
