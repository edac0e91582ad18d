Option Explicit On
Option Strict On
Imports System
Imports SubSonic
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI
#Region " DisciplinasMISI Class "
''' <summary>
''' Active record for one row of dbo.DisciplinasMISI, reached through the "SubSonicProviderMISI"
''' provider. Apart from the auto-numbered key, every column is nullable. CodDisc is an integer,
''' CreatedOn and ModifiedOn are dates, and all the rest are ANSI strings.
''' </summary>
<Serializable()> _
Public Class DisciplinasMISI
    Inherits ActiveRecord(Of DisciplinasMISI)
#Region " Custom Properties(User defined) "
#End Region

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Starts a new, unsaved record with the values from SetDefaults. SetSQLProps runs first, so
    ''' the schema exists before any column value is touched.
    ''' </summary>
    Public Sub New()
        ' Runs the shared schema step. After the first instance or the first Schema read it finds
        ' IsSchemaInitialized already set, so GetTableSchema does no more work.
        SetSQLProps()
        ' Defaults are applied after the schema exists and before the record is flagged new.
        ' Insert then assigns every non-key column, which replaces each of these defaults.
        InitSetDefaults()
        ' Flags the record as new, so a later Save inserts a row. Update clears this flag with
        ' IsNew = False before it saves, so that it writes to an existing row instead.
        MarkNew()
    End Sub


    ''' <summary>
    ''' With True, column defaults come from ForceDefaults. With False, neither ForceDefaults nor
    ''' SetDefaults is called. In both cases the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Schema first, as in every constructor, so ForceDefaults runs against a table that is
        ' already built.
        SetSQLProps()
        ' Only the True case applies any defaults. With False the record leaves the constructor
        ' with no defaults applied by this class.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' Sits outside the If, so both True and False produce a record that Save treats as new.
        MarkNew()
    End Sub


    ''' <summary>
    ''' Used by every constructor except the one taking useDatabaseDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' SetDefaults is called from this one place, shared by three constructors: parameterless,
        ' by key and by column. The useDatabaseDefaults constructor skips it by not calling this
        ' method.
        SetDefaults()
    End Sub
    ''' <summary>
    ''' Loads the row whose primary key is keyID. Unlike the parameterless constructor, this one
    ''' does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' The schema must exist before the load, so the primary key column at index 0 is already
        ' defined when LoadByKey runs.
        SetSQLProps()
        ' Defaults are applied before LoadByKey runs, in the same order as the parameterless
        ' constructor.
        InitSetDefaults()
        ' keyID is typed Object, so an Integer holding a PK_DisciplinasMISI value fits. No check
        ' follows the load here, so a key that matches no row gives the caller whatever LoadByKey
        ' leaves in place.
        LoadByKey(keyID)
    End Sub
    ''' <summary>
    ''' Loads by any single column. columnName is a database column name; the Columns structure
    ''' holds those spellings. This constructor does not call MarkNew either.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' Same opening as the other constructors: the schema must exist before any column is
        ' looked up by name.
        SetSQLProps()
        InitSetDefaults()
        ' Pass a name from the Columns structure. For example, Columns.Cef holds "CEF", while the
        ' property spelling Cef is not the column name.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called at the top of every constructor, so no instance works with columns before the schema
    ''' exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' GetTableSchema returns at once when IsSchemaInitialized is already True. Calling this
        ' from every constructor and from Schema therefore costs only a flag check after the first
        ' build.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor  "
    ''' <summary>
    ''' The schema is built lazily on first read. That lets shared members such as CreateQuery and
    ''' the typed column properties work before any instance is created.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema assigns the finished table at its end,
            ' so this test starts the build on first use.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' Once built, this returns the same table object each time. The typed column
            ' properties index into its Columns collection.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The body runs only while IsSchemaInitialized is False. Columns are added in a fixed order,
    ''' and the typed column properties below read them by position, from 0 for PK_DisciplinasMISI
    ''' to 35 for Sec_Vocacional. Adding, removing or reordering a column here shifts every later
    ''' index. For example, a column inserted right after CodDisc would make DisciplinaColumn, which
    ''' reads index 2, return the new column instead of Disciplina.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guards the whole build. When the flag is already set, none of the columns below are
        ' created or added again.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim tbl As TableSchema.Table = New TableSchema.Table("DisciplinasMISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
            ' Starts with an empty collection. The Add calls below fill it in order, and that
            ' order gives each column its index.
            tbl.Columns = New TableSchema.TableColumnCollection()
            ' Together with the table name DisciplinasMISI, this gives dbo.DisciplinasMISI. The
            ' provider name used to build tbl is the same one the finished schema is registered
            ' under at the end, so the two strings must stay in step.
            tbl.SchemaName = "dbo"
            'columns
            Dim colvarPkDisciplinasMISI As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Identity key assigned by the database on insert. That is why Insert takes no key
            ' argument and Update needs one.
            colvarPkDisciplinasMISI.ColumnName = "PK_DisciplinasMISI"
            ' MaxLength is 0 here, as it is for the other Int32 and DateTime columns in this
            ' table. Only the AnsiString columns carry a length.
            colvarPkDisciplinasMISI.DataType = DbType.Int32
            colvarPkDisciplinasMISI.MaxLength = 0
            ' Marks the value as generated. No Insert argument carries it.
            colvarPkDisciplinasMISI.AutoIncrement = True
            ' This is the only column declared with IsNullable False. That is why its property
            ' reads GetColumnValue(Of Integer) and has no HasValue companion.
            colvarPkDisciplinasMISI.IsNullable = False
            ' The single primary key column. Update finds its target row through this column, via
            ' the Pk_DisciplinasMISI property.
            colvarPkDisciplinasMISI.IsPrimaryKey = True
            colvarPkDisciplinasMISI.IsForeignKey = False
            colvarPkDisciplinasMISI.IsReadOnly = False

            ' First Add, so this column is index 0 and is read by Pk_DisciplinasMISIColumn.
            tbl.Columns.Add(colvarPkDisciplinasMISI)

            Dim colvarCodDisc As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCodDisc.ColumnName = "CodDisc"
            ' Int32 and nullable. That is why the CodDisc property reads it as Integer? and why
            ' CodDiscHasValue exists to expose the null case.
            colvarCodDisc.DataType = DbType.Int32
            colvarCodDisc.MaxLength = 0
            colvarCodDisc.AutoIncrement = False
            colvarCodDisc.IsNullable = True
            colvarCodDisc.IsPrimaryKey = False
            colvarCodDisc.IsForeignKey = False
            colvarCodDisc.IsReadOnly = False

            ' Index 1, read by CodDiscColumn.
            tbl.Columns.Add(colvarCodDisc)

            Dim colvarDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDisciplina.ColumnName = "Disciplina"
            ' AnsiString marks the text columns as non-Unicode.
            colvarDisciplina.DataType = DbType.AnsiString
            ' Up to 255 characters. The Disciplina property passes strings through without
            ' checking this length.
            colvarDisciplina.MaxLength = 255
            colvarDisciplina.AutoIncrement = False
            colvarDisciplina.IsNullable = True
            colvarDisciplina.IsPrimaryKey = False
            colvarDisciplina.IsForeignKey = False
            colvarDisciplina.IsReadOnly = False

            ' Index 2, read by DisciplinaColumn.
            tbl.Columns.Add(colvarDisciplina)

            Dim colvarTemParametro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTemParametro.ColumnName = "TemParametro"
            colvarTemParametro.DataType = DbType.AnsiString
            ' 50 characters, shorter than Disciplina and Observacoes. CreatedBy and ModifiedBy
            ' have the same 50-character limit.
            colvarTemParametro.MaxLength = 50
            colvarTemParametro.AutoIncrement = False
            colvarTemParametro.IsNullable = True
            colvarTemParametro.IsPrimaryKey = False
            colvarTemParametro.IsForeignKey = False
            colvarTemParametro.IsReadOnly = False

            ' Index 3, read by TemParametroColumn.
            tbl.Columns.Add(colvarTemParametro)

            Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.AnsiString
            ' 255 characters, the same as Disciplina.
            colvarObservacoes.MaxLength = 255
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False

            ' Index 4, read by ObservacoesColumn.
            tbl.Columns.Add(colvarObservacoes)

            Dim colvarPreEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarPreEscolar.ColumnName = "PreEscolar"
            colvarPreEscolar.DataType = DbType.AnsiString
            ' The per-level columns from PreEscolar to CET hold at most 10 characters each.
            ' BasVocacional and the columns added after it allow 255.
            colvarPreEscolar.MaxLength = 10
            colvarPreEscolar.AutoIncrement = False
            colvarPreEscolar.IsNullable = True
            colvarPreEscolar.IsPrimaryKey = False
            colvarPreEscolar.IsForeignKey = False
            colvarPreEscolar.IsReadOnly = False

            ' Index 5, read by PreEscolarColumn. The 10-character block that starts here ends with
            ' CET at index 25.
            tbl.Columns.Add(colvarPreEscolar)

            Dim colvarBasReg1C As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarBasReg1C.ColumnName = "BasReg1C"
            colvarBasReg1C.DataType = DbType.AnsiString
            colvarBasReg1C.MaxLength = 10
            colvarBasReg1C.AutoIncrement = False
            colvarBasReg1C.IsNullable = True
            colvarBasReg1C.IsPrimaryKey = False
            colvarBasReg1C.IsForeignKey = False
            colvarBasReg1C.IsReadOnly = False

            ' Index 6, read by BasReg1CColumn. It is the first of three BasReg columns, at indices
            ' 6 to 8.
            tbl.Columns.Add(colvarBasReg1C)

            Dim colvarBasReg2C As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarBasReg2C.ColumnName = "BasReg2C"
            colvarBasReg2C.DataType = DbType.AnsiString
            colvarBasReg2C.MaxLength = 10
            colvarBasReg2C.AutoIncrement = False
            colvarBasReg2C.IsNullable = True
            colvarBasReg2C.IsPrimaryKey = False
            colvarBasReg2C.IsForeignKey = False
            colvarBasReg2C.IsReadOnly = False

            ' Index 7, read by BasReg2CColumn.
            tbl.Columns.Add(colvarBasReg2C)

            Dim colvarBasReg3C As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarBasReg3C.ColumnName = "BasReg3C"
            colvarBasReg3C.DataType = DbType.AnsiString
            colvarBasReg3C.MaxLength = 10
            colvarBasReg3C.AutoIncrement = False
            colvarBasReg3C.IsNullable = True
            colvarBasReg3C.IsPrimaryKey = False
            colvarBasReg3C.IsForeignKey = False
            colvarBasReg3C.IsReadOnly = False

            ' Index 8, read by BasReg3CColumn.
            tbl.Columns.Add(colvarBasReg3C)

            Dim colvarBasRec1C As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarBasRec1C.ColumnName = "BasRec1C"
            colvarBasRec1C.DataType = DbType.AnsiString
            colvarBasRec1C.MaxLength = 10
            colvarBasRec1C.AutoIncrement = False
            colvarBasRec1C.IsNullable = True
            colvarBasRec1C.IsPrimaryKey = False
            colvarBasRec1C.IsForeignKey = False
            colvarBasRec1C.IsReadOnly = False

            ' Index 9, read by BasRec1CColumn. It is the first of three BasRec columns, at indices
            ' 9 to 11.
            tbl.Columns.Add(colvarBasRec1C)

            Dim colvarBasRec2C As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarBasRec2C.ColumnName = "BasRec2C"
            colvarBasRec2C.DataType = DbType.AnsiString
            colvarBasRec2C.MaxLength = 10
            colvarBasRec2C.AutoIncrement = False
            colvarBasRec2C.IsNullable = True
            colvarBasRec2C.IsPrimaryKey = False
            colvarBasRec2C.IsForeignKey = False
            colvarBasRec2C.IsReadOnly = False

            ' Index 10, read by BasRec2CColumn.
            tbl.Columns.Add(colvarBasRec2C)

            Dim colvarBasRec3C As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarBasRec3C.ColumnName = "BasRec3C"
            colvarBasRec3C.DataType = DbType.AnsiString
            colvarBasRec3C.MaxLength = 10
            colvarBasRec3C.AutoIncrement = False
            colvarBasRec3C.IsNullable = True
            colvarBasRec3C.IsPrimaryKey = False
            colvarBasRec3C.IsForeignKey = False
            colvarBasRec3C.IsReadOnly = False

            ' Index 11, read by BasRec3CColumn.
            tbl.Columns.Add(colvarBasRec3C)

            Dim colvarSec_Regular_CursosGeral As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Regular_CursosGeral.ColumnName = "Sec_Regular_CursosGeral"
            colvarSec_Regular_CursosGeral.DataType = DbType.AnsiString
            colvarSec_Regular_CursosGeral.MaxLength = 10
            colvarSec_Regular_CursosGeral.AutoIncrement = False
            colvarSec_Regular_CursosGeral.IsNullable = True
            colvarSec_Regular_CursosGeral.IsPrimaryKey = False
            colvarSec_Regular_CursosGeral.IsForeignKey = False
            colvarSec_Regular_CursosGeral.IsReadOnly = False

            ' Index 12, read by Sec_Regular_CursosGeralColumn.
            tbl.Columns.Add(colvarSec_Regular_CursosGeral)

            Dim colvarSec_Regular_CursosCH As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Regular_CursosCH.ColumnName = "Sec_Regular_CursosCH"
            colvarSec_Regular_CursosCH.DataType = DbType.AnsiString
            colvarSec_Regular_CursosCH.MaxLength = 10
            colvarSec_Regular_CursosCH.AutoIncrement = False
            colvarSec_Regular_CursosCH.IsNullable = True
            colvarSec_Regular_CursosCH.IsPrimaryKey = False
            colvarSec_Regular_CursosCH.IsForeignKey = False
            colvarSec_Regular_CursosCH.IsReadOnly = False

            ' Index 13, read by Sec_Regular_CursosCHColumn. Sec_Recorrente_CursosCH at index 18 is
            ' a separate column.
            tbl.Columns.Add(colvarSec_Regular_CursosCH)

            Dim colvarSec_Regular_CursosTecnologicos As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Regular_CursosTecnologicos.ColumnName = "Sec_Regular_CursosTecnologicos"
            colvarSec_Regular_CursosTecnologicos.DataType = DbType.AnsiString
            colvarSec_Regular_CursosTecnologicos.MaxLength = 10
            colvarSec_Regular_CursosTecnologicos.AutoIncrement = False
            colvarSec_Regular_CursosTecnologicos.IsNullable = True
            colvarSec_Regular_CursosTecnologicos.IsPrimaryKey = False
            colvarSec_Regular_CursosTecnologicos.IsForeignKey = False
            colvarSec_Regular_CursosTecnologicos.IsReadOnly = False

            ' Index 14, read by Sec_Regular_CursosTecnologicosColumn.
            tbl.Columns.Add(colvarSec_Regular_CursosTecnologicos)

            Dim colvarSec_Regular_Artistico As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Regular_Artistico.ColumnName = "Sec_Regular_Artistico"
            colvarSec_Regular_Artistico.DataType = DbType.AnsiString
            colvarSec_Regular_Artistico.MaxLength = 10
            colvarSec_Regular_Artistico.AutoIncrement = False
            colvarSec_Regular_Artistico.IsNullable = True
            colvarSec_Regular_Artistico.IsPrimaryKey = False
            colvarSec_Regular_Artistico.IsForeignKey = False
            colvarSec_Regular_Artistico.IsReadOnly = False

            ' Index 15, read by Sec_Regular_ArtisticoColumn.
            tbl.Columns.Add(colvarSec_Regular_Artistico)

            Dim colvarSec_PlanosProprios As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_PlanosProprios.ColumnName = "Sec_PlanosProprios"
            colvarSec_PlanosProprios.DataType = DbType.AnsiString
            colvarSec_PlanosProprios.MaxLength = 10
            colvarSec_PlanosProprios.AutoIncrement = False
            colvarSec_PlanosProprios.IsNullable = True
            colvarSec_PlanosProprios.IsPrimaryKey = False
            colvarSec_PlanosProprios.IsForeignKey = False
            colvarSec_PlanosProprios.IsReadOnly = False

            ' Index 16, read by Sec_PlanosPropriosColumn.
            tbl.Columns.Add(colvarSec_PlanosProprios)

            Dim colvarSec_Profissional As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Profissional.ColumnName = "Sec_Profissional"
            colvarSec_Profissional.DataType = DbType.AnsiString
            colvarSec_Profissional.MaxLength = 10
            colvarSec_Profissional.AutoIncrement = False
            colvarSec_Profissional.IsNullable = True
            colvarSec_Profissional.IsPrimaryKey = False
            colvarSec_Profissional.IsForeignKey = False
            colvarSec_Profissional.IsReadOnly = False

            ' Index 17, read by Sec_ProfissionalColumn.
            tbl.Columns.Add(colvarSec_Profissional)

            Dim colvarSec_Recorrente_CursosCH As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Recorrente_CursosCH.ColumnName = "Sec_Recorrente_CursosCH"
            colvarSec_Recorrente_CursosCH.DataType = DbType.AnsiString
            colvarSec_Recorrente_CursosCH.MaxLength = 10
            colvarSec_Recorrente_CursosCH.AutoIncrement = False
            colvarSec_Recorrente_CursosCH.IsNullable = True
            colvarSec_Recorrente_CursosCH.IsPrimaryKey = False
            colvarSec_Recorrente_CursosCH.IsForeignKey = False
            colvarSec_Recorrente_CursosCH.IsReadOnly = False

            ' Index 18, read by Sec_Recorrente_CursosCHColumn.
            tbl.Columns.Add(colvarSec_Recorrente_CursosCH)

            Dim colvarSec_Recorrente_CursosTecnologicos As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Recorrente_CursosTecnologicos.ColumnName = "Sec_Recorrente_CursosTecnologicos"
            colvarSec_Recorrente_CursosTecnologicos.DataType = DbType.AnsiString
            colvarSec_Recorrente_CursosTecnologicos.MaxLength = 10
            colvarSec_Recorrente_CursosTecnologicos.AutoIncrement = False
            colvarSec_Recorrente_CursosTecnologicos.IsNullable = True
            colvarSec_Recorrente_CursosTecnologicos.IsPrimaryKey = False
            colvarSec_Recorrente_CursosTecnologicos.IsForeignKey = False
            colvarSec_Recorrente_CursosTecnologicos.IsReadOnly = False

            ' Index 19, read by Sec_Recorrente_CursosTecnologicosColumn.
            tbl.Columns.Add(colvarSec_Recorrente_CursosTecnologicos)

            Dim colvarSec_Recorrente_Artistico As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Recorrente_Artistico.ColumnName = "Sec_Recorrente_Artistico"
            colvarSec_Recorrente_Artistico.DataType = DbType.AnsiString
            colvarSec_Recorrente_Artistico.MaxLength = 10
            colvarSec_Recorrente_Artistico.AutoIncrement = False
            colvarSec_Recorrente_Artistico.IsNullable = True
            colvarSec_Recorrente_Artistico.IsPrimaryKey = False
            colvarSec_Recorrente_Artistico.IsForeignKey = False
            colvarSec_Recorrente_Artistico.IsReadOnly = False

            ' Index 20, read by Sec_Recorrente_ArtisticoColumn.
            tbl.Columns.Add(colvarSec_Recorrente_Artistico)

            Dim colvarCef As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Stored in upper case. The property and the Columns field are spelled Cef, but
            ' Columns.Cef holds "CEF", so any lookup by column name must use the upper-case form.
            colvarCef.ColumnName = "CEF"
            colvarCef.DataType = DbType.AnsiString
            colvarCef.MaxLength = 10
            colvarCef.AutoIncrement = False
            colvarCef.IsNullable = True
            colvarCef.IsPrimaryKey = False
            colvarCef.IsForeignKey = False
            colvarCef.IsReadOnly = False

            ' Index 21, read by CefColumn.
            tbl.Columns.Add(colvarCef)

            Dim colvarEfa As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Upper case again, while the Efa property and Columns.Efa field keep the mixed-case
            ' spelling.
            colvarEfa.ColumnName = "EFA"
            colvarEfa.DataType = DbType.AnsiString
            colvarEfa.MaxLength = 10
            colvarEfa.AutoIncrement = False
            colvarEfa.IsNullable = True
            colvarEfa.IsPrimaryKey = False
            colvarEfa.IsForeignKey = False
            colvarEfa.IsReadOnly = False

            ' Index 22, read by EfaColumn.
            tbl.Columns.Add(colvarEfa)

            Dim colvarArtistico_Musica As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Not the same column as Sec_Artistico_Musica at index 32. That one allows 255
            ' characters, while this one allows 10.
            colvarArtistico_Musica.ColumnName = "Artistico_Musica"
            colvarArtistico_Musica.DataType = DbType.AnsiString
            colvarArtistico_Musica.MaxLength = 10
            colvarArtistico_Musica.AutoIncrement = False
            colvarArtistico_Musica.IsNullable = True
            colvarArtistico_Musica.IsPrimaryKey = False
            colvarArtistico_Musica.IsForeignKey = False
            colvarArtistico_Musica.IsReadOnly = False

            ' Index 23, read by Artistico_MusicaColumn.
            tbl.Columns.Add(colvarArtistico_Musica)

            Dim colvarArtistico_Danca As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Not the same column as Sec_Artistico_Danca at index 33, which allows 255 characters.
            colvarArtistico_Danca.ColumnName = "Artistico_Danca"
            colvarArtistico_Danca.DataType = DbType.AnsiString
            colvarArtistico_Danca.MaxLength = 10
            colvarArtistico_Danca.AutoIncrement = False
            colvarArtistico_Danca.IsNullable = True
            colvarArtistico_Danca.IsPrimaryKey = False
            colvarArtistico_Danca.IsForeignKey = False
            colvarArtistico_Danca.IsReadOnly = False

            ' Index 24, read by Artistico_DancaColumn.
            tbl.Columns.Add(colvarArtistico_Danca)

            Dim colvarCet As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Upper case, matching the value held in Columns.Cet.
            colvarCet.ColumnName = "CET"
            colvarCet.DataType = DbType.AnsiString
            colvarCet.MaxLength = 10
            colvarCet.AutoIncrement = False
            colvarCet.IsNullable = True
            colvarCet.IsPrimaryKey = False
            colvarCet.IsForeignKey = False
            colvarCet.IsReadOnly = False

            ' Index 25, read by CetColumn. It is the last column of the 10-character block.
            tbl.Columns.Add(colvarCet)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The audit columns sit at indices 26 to 29, between CET and BasVocacional. The level
            ' columns that follow them take indices 30 to 35.
            colvarCreatedOn.DataType = DbType.DateTime
            ' DateTime columns carry no length, like the Int32 ones.
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            ' Index 26, read by CreatedOnColumn.
            tbl.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' This column holds only what Insert or Update assigns to it. The user name passed to
            ' Save is a separate value.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            ' Index 27, read by CreatedByColumn.
            tbl.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            ' DateTime and nullable, like CreatedOn. That is why the ModifiedOn property reads it
            ' as Date?.
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            ' Index 28, read by ModifiedOnColumn.
            tbl.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            ' Index 29, read by ModifiedByColumn. It is the last of the audit columns.
            tbl.Columns.Add(colvarModifiedBy)

            Dim colvarBasVocacional As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarBasVocacional.ColumnName = "BasVocacional"
            colvarBasVocacional.DataType = DbType.AnsiString
            colvarBasVocacional.MaxLength = 255
            colvarBasVocacional.AutoIncrement = False
            colvarBasVocacional.IsNullable = True
            colvarBasVocacional.IsPrimaryKey = False
            colvarBasVocacional.IsForeignKey = False
            colvarBasVocacional.IsReadOnly = False

            ' Index 30, read by BasVocacionalColumn.
            tbl.Columns.Add(colvarBasVocacional)

            Dim colvarSec_Artistico_ArtesVisuaisEAudioVisuais As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.ColumnName = "Sec_Artistico_ArtesVisuaisEAudioVisuais"
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.DataType = DbType.AnsiString
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.MaxLength = 255
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.AutoIncrement = False
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.IsNullable = True
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.IsPrimaryKey = False
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.IsForeignKey = False
            colvarSec_Artistico_ArtesVisuaisEAudioVisuais.IsReadOnly = False

            ' Index 31, read by Sec_Artistico_ArtesVisuaisEAudioVisuaisColumn.
            tbl.Columns.Add(colvarSec_Artistico_ArtesVisuaisEAudioVisuais)

            Dim colvarSec_Artistico_Musica As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Artistico_Musica.ColumnName = "Sec_Artistico_Musica"
            colvarSec_Artistico_Musica.DataType = DbType.AnsiString
            colvarSec_Artistico_Musica.MaxLength = 255
            colvarSec_Artistico_Musica.AutoIncrement = False
            colvarSec_Artistico_Musica.IsNullable = True
            colvarSec_Artistico_Musica.IsPrimaryKey = False
            colvarSec_Artistico_Musica.IsForeignKey = False
            colvarSec_Artistico_Musica.IsReadOnly = False

            ' Index 32, read by Sec_Artistico_MusicaColumn.
            tbl.Columns.Add(colvarSec_Artistico_Musica)

            Dim colvarSec_Artistico_Danca As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Artistico_Danca.ColumnName = "Sec_Artistico_Danca"
            colvarSec_Artistico_Danca.DataType = DbType.AnsiString
            colvarSec_Artistico_Danca.MaxLength = 255
            colvarSec_Artistico_Danca.AutoIncrement = False
            colvarSec_Artistico_Danca.IsNullable = True
            colvarSec_Artistico_Danca.IsPrimaryKey = False
            colvarSec_Artistico_Danca.IsForeignKey = False
            colvarSec_Artistico_Danca.IsReadOnly = False

            ' Index 33, read by Sec_Artistico_DancaColumn.
            tbl.Columns.Add(colvarSec_Artistico_Danca)

            Dim colvarSec_Recorrente_ArtesVisuaisEAudioVisuais As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.ColumnName = "Sec_Recorrente_ArtesVisuaisEAudioVisuais"
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.DataType = DbType.AnsiString
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.MaxLength = 255
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.AutoIncrement = False
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.IsNullable = True
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.IsPrimaryKey = False
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.IsForeignKey = False
            colvarSec_Recorrente_ArtesVisuaisEAudioVisuais.IsReadOnly = False

            ' Index 34, read by Sec_Recorrente_ArtesVisuaisEAudioVisuaisColumn.
            tbl.Columns.Add(colvarSec_Recorrente_ArtesVisuaisEAudioVisuais)

            Dim colvarSec_Vocacional As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSec_Vocacional.ColumnName = "Sec_Vocacional"
            colvarSec_Vocacional.DataType = DbType.AnsiString
            colvarSec_Vocacional.MaxLength = 255
            colvarSec_Vocacional.AutoIncrement = False
            colvarSec_Vocacional.IsNullable = True
            colvarSec_Vocacional.IsPrimaryKey = False
            colvarSec_Vocacional.IsForeignKey = False
            colvarSec_Vocacional.IsReadOnly = False

            ' Index 35, the last column. A column added after this line would take index 36 and
            ' would need its own typed column property, Columns field, property and Insert and
            ' Update argument.
            tbl.Columns.Add(colvarSec_Vocacional)

            ' The Schema property checks BaseSchema. Once this is set, later reads return this
            ' table without building it again.
            BaseSchema = tbl
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderMISI").AddSchema("DisciplinasMISI", tbl)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query over this table. Reading Schema builds the table first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query object built on the same shared table.
        Return New Query(Schema)
    End Function
#End Region

#Region " Properties "

    ''' <summary>
    ''' The XML attribute keeps the property spelling Pk_DisciplinasMISI, while the database column
    ''' is PK_DisciplinasMISI.
    ''' </summary>
    <XmlAttribute("Pk_DisciplinasMISI")> _
    Public Property Pk_DisciplinasMISI() As Integer
        Get
            ' No null fallback here, unlike CodDisc, because the key column is declared not
            ' nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_DisciplinasMISI)
        End Get
        Set(ByVal value As Integer)
            ' Update sets this before clearing IsNew, so that Save knows which row to write.
            ' Insert never sets it and leaves the number to the database.
            SetColumnValue(Columns.Pk_DisciplinasMISI, value)
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an XML attribute through the getter, so a null column comes out as 0.
    ''' CodDiscHasValue is XmlIgnore, so the XML alone cannot show a null CodDisc.
    ''' </summary>
    <XmlAttribute("CodDisc")> _
    Public Property CodDisc() As Integer
        Get
            ' A null CodDisc reads as 0, exactly like a stored 0. Use CodDiscHasValue to tell the
            ' two apart.
            Return GetColumnValue(Of Integer?)(Columns.CodDisc).GetValueOrDefault(New Integer())
        End Get
        Set(ByVal value As Integer)
            ' Always stores a value, so after any assignment CodDiscHasValue is True, even for 0.
            SetColumnValue(Columns.CodDisc, value)
        End Set
    End Property
    ''' <summary>
    ''' To test if the CodDisc property is set
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodDiscHasValue() As Boolean
        Get
            ' Reads the column as Integer?, so null and 0 come back different: null gives False
            ' and a stored 0 gives True.
            Return GetColumnValue(Of Integer?)(Columns.CodDisc).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True fills in 0 only when the column is null and
            ' keeps any value already there. For example, with CodDisc at 42, setting True leaves
            ' it at 42.
            Dim _currentVal As Integer? = GetColumnValue(Of Integer?)(Columns.CodDisc)
            ' Example: setting False on a row with CodDisc 42 makes the column null. After that,
            ' CodDisc reads 0 and this property reads False.
            If Not value Then
                SetColumnValue(Columns.CodDisc, Nothing)
            ElseIf value And Not _currentVal.HasValue Then
                ' Runs only for True on a null column, because the earlier branch took every
                ' False. Afterwards CodDisc still reads 0, but CodDiscHasValue now reads True.
                SetColumnValue(Columns.CodDisc, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties like this one have no HasValue companion. A null column comes back as
    ''' Nothing, and assigning Nothing passes Nothing to SetColumnValue.
    ''' </summary>
    <XmlAttribute("Disciplina")> _
    Public Property Disciplina() As String
        Get
            ' Looks the value up by the column name in Columns, not by index. This property
            ' therefore does not depend on the Add order in GetTableSchema.
            Return GetColumnValue(Of String)(Columns.Disciplina)
        End Get
        Set(ByVal value As String)
            ' The setter does no length check. The schema records 255 characters for this column.
            SetColumnValue(Columns.Disciplina, value)
        End Set
    End Property

    <XmlAttribute("TemParametro")> _
    Public Property TemParametro() As String
        Get
            Return GetColumnValue(Of String)(Columns.TemParametro)
        End Get
        Set(ByVal value As String)
            ' The schema records 50 characters for this column.
            SetColumnValue(Columns.TemParametro, value)
        End Set
    End Property

    <XmlAttribute("Observacoes")> _
    Public Property Observacoes() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal value As String)
            ' The schema records 255 characters, the same as Disciplina.
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property

    <XmlAttribute("PreEscolar")> _
    Public Property PreEscolar() As String
        Get
            Return GetColumnValue(Of String)(Columns.PreEscolar)
        End Get
        Set(ByVal value As String)
            ' The schema records 10 characters here, and for each level column after it up to Cet.
            SetColumnValue(Columns.PreEscolar, value)
        End Set
    End Property

    ''' <summary>
    ''' One of three BasReg properties, at schema indices 6 to 8. Each maps to its own column.
    ''' </summary>
    <XmlAttribute("BasReg1C")> _
    Public Property BasReg1C() As String
        Get
            Return GetColumnValue(Of String)(Columns.BasReg1C)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BasReg1C, value)
        End Set
    End Property

    <XmlAttribute("BasReg2C")> _
    Public Property BasReg2C() As String
        Get
            Return GetColumnValue(Of String)(Columns.BasReg2C)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BasReg2C, value)
        End Set
    End Property

    <XmlAttribute("BasReg3C")> _
    Public Property BasReg3C() As String
        Get
            Return GetColumnValue(Of String)(Columns.BasReg3C)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BasReg3C, value)
        End Set
    End Property

    ''' <summary>
    ''' One of three BasRec properties, at schema indices 9 to 11. These are distinct from the
    ''' BasReg columns.
    ''' </summary>
    <XmlAttribute("BasRec1C")> _
    Public Property BasRec1C() As String
        Get
            Return GetColumnValue(Of String)(Columns.BasRec1C)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BasRec1C, value)
        End Set
    End Property

    <XmlAttribute("BasRec2C")> _
    Public Property BasRec2C() As String
        Get
            Return GetColumnValue(Of String)(Columns.BasRec2C)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BasRec2C, value)
        End Set
    End Property

    <XmlAttribute("BasRec3C")> _
    Public Property BasRec3C() As String
        Get
            Return GetColumnValue(Of String)(Columns.BasRec3C)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BasRec3C, value)
        End Set
    End Property

    <XmlAttribute("Sec_Regular_CursosGeral")> _
    Public Property Sec_Regular_CursosGeral() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Regular_CursosGeral)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Regular_CursosGeral, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinct from Sec_Recorrente_CursosCH further down. Each property reads and writes only its
    ''' own column name.
    ''' </summary>
    <XmlAttribute("Sec_Regular_CursosCH")> _
    Public Property Sec_Regular_CursosCH() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Regular_CursosCH)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Regular_CursosCH, value)
        End Set
    End Property

    <XmlAttribute("Sec_Regular_CursosTecnologicos")> _
    Public Property Sec_Regular_CursosTecnologicos() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Regular_CursosTecnologicos)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Regular_CursosTecnologicos, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinct from Sec_Recorrente_Artistico and from the Sec_Artistico_ properties that follow
    ''' the audit columns.
    ''' </summary>
    <XmlAttribute("Sec_Regular_Artistico")> _
    Public Property Sec_Regular_Artistico() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Regular_Artistico)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Regular_Artistico, value)
        End Set
    End Property

    <XmlAttribute("Sec_PlanosProprios")> _
    Public Property Sec_PlanosProprios() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_PlanosProprios)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_PlanosProprios, value)
        End Set
    End Property

    <XmlAttribute("Sec_Profissional")> _
    Public Property Sec_Profissional() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Profissional)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Profissional, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinct from Sec_Regular_CursosCH above, although the two names differ only in their middle
    ''' part.
    ''' </summary>
    <XmlAttribute("Sec_Recorrente_CursosCH")> _
    Public Property Sec_Recorrente_CursosCH() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Recorrente_CursosCH)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Recorrente_CursosCH, value)
        End Set
    End Property

    <XmlAttribute("Sec_Recorrente_CursosTecnologicos")> _
    Public Property Sec_Recorrente_CursosTecnologicos() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Recorrente_CursosTecnologicos)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Recorrente_CursosTecnologicos, value)
        End Set
    End Property

    <XmlAttribute("Sec_Recorrente_Artistico")> _
    Public Property Sec_Recorrente_Artistico() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Recorrente_Artistico)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Recorrente_Artistico, value)
        End Set
    End Property

    ''' <summary>
    ''' XML uses Cef while the database column is CEF. The same split holds for Efa and EFA, and for
    ''' Cet and CET.
    ''' </summary>
    <XmlAttribute("Cef")> _
    Public Property Cef() As String
        Get
            Return GetColumnValue(Of String)(Columns.Cef)
        End Get
        Set(ByVal value As String)
            ' Writes to the column named "CEF", because Columns.Cef holds that string.
            SetColumnValue(Columns.Cef, value)
        End Set
    End Property

    <XmlAttribute("Efa")> _
    Public Property Efa() As String
        Get
            Return GetColumnValue(Of String)(Columns.Efa)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Efa, value)
        End Set
    End Property

    ''' <summary>
    ''' Not the same column as Sec_Artistico_Musica further down. The two properties map to
    ''' different names in Columns.
    ''' </summary>
    <XmlAttribute("Artistico_Musica")> _
    Public Property Artistico_Musica() As String
        Get
            Return GetColumnValue(Of String)(Columns.Artistico_Musica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Artistico_Musica, value)
        End Set
    End Property

    <XmlAttribute("Artistico_Danca")> _
    Public Property Artistico_Danca() As String
        Get
            Return GetColumnValue(Of String)(Columns.Artistico_Danca)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Artistico_Danca, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter use Columns.Cet, which holds "CET".
    ''' </summary>
    <XmlAttribute("Cet")> _
    Public Property Cet() As String
        Get
            Return GetColumnValue(Of String)(Columns.Cet)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Cet, value)
        End Set
    End Property

    ''' <summary>
    ''' Serialized through the getter, so a null CreatedOn comes out as 1 January 1900 in XML.
    ''' CreatedOnHasValue is XmlIgnore and does not travel with it.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A null CreatedOn reads as 1 January 1900, the same as a stored date of that day.
            ' CreatedOnHasValue tells them apart.
            Return GetColumnValue(Of Date?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            ' Stores the date exactly as given, including 1 January 1900 or Date's default of 1
            ' January 0001. After any assignment CreatedOnHasValue reads True.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' To test if the CreatedOn property is set
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' Date? keeps a null column apart from a stored 1 January 1900, which the CreatedOn
            ' getter cannot do.
            Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True writes 1 January 1900 only when the column is
            ' null and keeps an existing date.
            Dim _currentVal As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                ' After the column is cleared, CreatedOn still reads 1 January 1900 through its
                ' fallback. Callers must check CreatedOnHasValue to see the null.
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not _currentVal.HasValue Then
                ' After this write, the getter returns the same 1 January 1900 it showed for null.
                ' Only CreatedOnHasValue reveals the change.
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            ' Holds only what is assigned here. Nothing in this class copies the Save user name
            ' into this column.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Serialized through the getter, so a null ModifiedOn comes out as 1 January 1900 in XML.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' A null ModifiedOn reads as 1 January 1900, the same as a stored date of that day.
            ' ModifiedOnHasValue tells them apart.
            Return GetColumnValue(Of Date?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            ' Stores the date as given. After any assignment ModifiedOnHasValue reads True.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' To test if the ModifiedOn property is set
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            ' Date? keeps a null column apart from a stored 1 January 1900.
            Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True writes 1 January 1900 only when the column is
            ' null and keeps an existing date.
            Dim _currentVal As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                ' After the column is cleared, ModifiedOn still reads 1 January 1900, so only
                ' ModifiedOnHasValue shows the null.
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not _currentVal.HasValue Then
                ' The value the getter already showed for null is now stored, so ModifiedOn reads
                ' the same as before while ModifiedOnHasValue turns True.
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
            ' Like CreatedBy, this stores only the assigned string and is not filled from the Save
            ' user name by this class.
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("BasVocacional")> _
    Public Property BasVocacional() As String
        Get
            ' Its schema entry comes after the four audit columns, so its typed column is index 30
            ' even though its property is grouped with the other level properties.
            Return GetColumnValue(Of String)(Columns.BasVocacional)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BasVocacional, value)
        End Set
    End Property

    <XmlAttribute("Sec_Artistico_ArtesVisuaisEAudioVisuais")> _
    Public Property Sec_Artistico_ArtesVisuaisEAudioVisuais() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Artistico_ArtesVisuaisEAudioVisuais)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Artistico_ArtesVisuaisEAudioVisuais, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinct from Artistico_Musica above. This column allows 255 characters, while that one
    ''' allows 10.
    ''' </summary>
    <XmlAttribute("Sec_Artistico_Musica")> _
    Public Property Sec_Artistico_Musica() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Artistico_Musica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Artistico_Musica, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinct from Artistico_Danca above. This column allows 255 characters, while that one
    ''' allows 10.
    ''' </summary>
    <XmlAttribute("Sec_Artistico_Danca")> _
    Public Property Sec_Artistico_Danca() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Artistico_Danca)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Artistico_Danca, value)
        End Set
    End Property

    <XmlAttribute("Sec_Recorrente_ArtesVisuaisEAudioVisuais")> _
    Public Property Sec_Recorrente_ArtesVisuaisEAudioVisuais() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Recorrente_ArtesVisuaisEAudioVisuais)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sec_Recorrente_ArtesVisuaisEAudioVisuais, value)
        End Set
    End Property

    <XmlAttribute("Sec_Vocacional")> _
    Public Property Sec_Vocacional() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sec_Vocacional)
        End Get
        Set(ByVal value As String)
            ' The setter does no length check. The schema records 255 characters for this column.
            SetColumnValue(Columns.Sec_Vocacional, value)
        End Set
    End Property

#End Region
#Region "Typed Columns"

    ''' <summary>
    ''' Reads the column by position, so each index in this region must match the order of
    ''' tbl.Columns.Add in GetTableSchema. Reading Schema builds the table first if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DisciplinasMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property CodDiscColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches the second Add in GetTableSchema, the CodDisc column.
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property TemParametroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property PreEscolarColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is PreEscolar, the first of the 10-character columns.
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property BasReg1CColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property BasReg2CColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property BasReg3CColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    Public Shared ReadOnly Property BasRec1CColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    Public Shared ReadOnly Property BasRec2CColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property BasRec3CColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Regular_CursosGeralColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Regular_CursosCHColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Regular_CursosTecnologicosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Regular_ArtisticoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_PlanosPropriosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_ProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Recorrente_CursosCHColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Recorrente_CursosTecnologicosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Recorrente_ArtisticoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    Public Shared ReadOnly Property CefColumn() As TableSchema.TableColumn
        Get
            ' Index 21 is the column named "CEF".
            Return Schema.Columns(21)
        End Get
    End Property
    Public Shared ReadOnly Property EfaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    Public Shared ReadOnly Property Artistico_MusicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    Public Shared ReadOnly Property Artistico_DancaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    Public Shared ReadOnly Property CetColumn() As TableSchema.TableColumn
        Get
            ' Index 25 is CET, the last column before the audit columns.
            Return Schema.Columns(25)
        End Get
    End Property
    ''' <summary>
    ''' Indices 26 to 29 are the audit columns, which sit between CET and BasVocacional in the
    ''' schema. The level columns after them run from 30 to 35.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    Public Shared ReadOnly Property BasVocacionalColumn() As TableSchema.TableColumn
        Get
            ' Index 30 is BasVocacional, the first column after the audit columns.
            Return Schema.Columns(30)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Artistico_ArtesVisuaisEAudioVisuaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Artistico_MusicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Artistico_DancaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_Recorrente_ArtesVisuaisEAudioVisuaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property
    Public Shared ReadOnly Property Sec_VocacionalColumn() As TableSchema.TableColumn
        Get
            ' Index 35 is the highest index. Schema.Columns holds 36 entries, from 0 to 35.
            Return Schema.Columns(35)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Database column names for the properties of the same name. Pk_DisciplinasMISI, Cef, Efa and
    ''' Cet differ from their column names only in letter case.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field. The Shared fields
        ''' below do not count, so this field lets the structure compile.
        ''' </summary>
        Public x As Integer
        ''' <summary>
        ''' Upper-case PK, while the property is spelled Pk_DisciplinasMISI. The property's get and
        ''' set use this string.
        ''' </summary>
        Public Shared Pk_DisciplinasMISI As String = "PK_DisciplinasMISI"
        Public Shared CodDisc As String = "CodDisc"
        Public Shared Disciplina As String = "Disciplina"
        Public Shared TemParametro As String = "TemParametro"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared PreEscolar As String = "PreEscolar"
        Public Shared BasReg1C As String = "BasReg1C"
        Public Shared BasReg2C As String = "BasReg2C"
        Public Shared BasReg3C As String = "BasReg3C"
        Public Shared BasRec1C As String = "BasRec1C"
        Public Shared BasRec2C As String = "BasRec2C"
        Public Shared BasRec3C As String = "BasRec3C"
        Public Shared Sec_Regular_CursosGeral As String = "Sec_Regular_CursosGeral"
        Public Shared Sec_Regular_CursosCH As String = "Sec_Regular_CursosCH"
        Public Shared Sec_Regular_CursosTecnologicos As String = "Sec_Regular_CursosTecnologicos"
        Public Shared Sec_Regular_Artistico As String = "Sec_Regular_Artistico"
        Public Shared Sec_PlanosProprios As String = "Sec_PlanosProprios"
        Public Shared Sec_Profissional As String = "Sec_Profissional"
        Public Shared Sec_Recorrente_CursosCH As String = "Sec_Recorrente_CursosCH"
        Public Shared Sec_Recorrente_CursosTecnologicos As String = "Sec_Recorrente_CursosTecnologicos"
        Public Shared Sec_Recorrente_Artistico As String = "Sec_Recorrente_Artistico"
        ''' <summary>
        ''' "CEF", not "Cef". LoadByParam and any other lookup by column name must use this value.
        ''' </summary>
        Public Shared Cef As String = "CEF"
        ''' <summary>
        ''' "EFA" in upper case, matching the schema's ColumnName.
        ''' </summary>
        Public Shared Efa As String = "EFA"
        Public Shared Artistico_Musica As String = "Artistico_Musica"
        Public Shared Artistico_Danca As String = "Artistico_Danca"
        ''' <summary>
        ''' "CET" in upper case, matching the schema's ColumnName.
        ''' </summary>
        Public Shared Cet As String = "CET"
        ''' <summary>
        ''' These audit names are ordinary columns. Their values come from property assignments, not
        ''' from the user name given to Save.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared BasVocacional As String = "BasVocacional"
        Public Shared Sec_Artistico_ArtesVisuaisEAudioVisuais As String = "Sec_Artistico_ArtesVisuaisEAudioVisuais"
        Public Shared Sec_Artistico_Musica As String = "Sec_Artistico_Musica"
        Public Shared Sec_Artistico_Danca As String = "Sec_Artistico_Danca"
        Public Shared Sec_Recorrente_ArtesVisuaisEAudioVisuais As String = "Sec_Recorrente_ArtesVisuaisEAudioVisuais"
        ''' <summary>
        ''' Properties look names up through these fields rather than by position, so the order of
        ''' fields here does not affect any index.
        ''' </summary>
        Public Shared Sec_Vocacional As String = "Sec_Vocacional"
    End Structure
#End Region

#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region

#Region "Table Methods"

    ''' <summary>
    ''' Builds a new record and saves it as an insert; the database assigns the key. Every column is
    ''' assigned here. CodDisc, CreatedOn and ModifiedOn always get a value, because an Integer or
    ''' Date argument cannot carry null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodDisc As Integer, ByVal varDisciplina As String, ByVal varTemParametro As String, ByVal varObservacoes As String, ByVal varPreEscolar As String, ByVal varBasReg1C As String, ByVal varBasReg2C As String, ByVal varBasReg3C As String, ByVal varBasRec1C As String, ByVal varBasRec2C As String, ByVal varBasRec3C As String, ByVal varSec_Regular_CursosGeral As String, ByVal varSec_Regular_CursosCH As String, ByVal varSec_Regular_CursosTecnologicos As String, ByVal varSec_Regular_Artistico As String, ByVal varSec_PlanosProprios As String, ByVal varSec_Profissional As String, ByVal varSec_Recorrente_CursosCH As String, ByVal varSec_Recorrente_CursosTecnologicos As String, ByVal varSec_Recorrente_Artistico As String, ByVal varCef As String, ByVal varEfa As String, ByVal varArtistico_Musica As String, ByVal varArtistico_Danca As String, ByVal varCet As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varBasVocacional As String, ByVal varSec_Artistico_ArtesVisuaisEAudioVisuais As String, ByVal varSec_Artistico_Musica As String, ByVal varSec_Artistico_Danca As String, ByVal varSec_Recorrente_ArtesVisuaisEAudioVisuais As String, ByVal varSec_Vocacional As String)
        ' The parameterless constructor applies defaults and marks the record new, so Save
        ' inserts. The assignments below replace every default.
        Dim item As New DisciplinasMISI()

        ' The CodDisc setter always stores a value, so every row inserted here gets a non-null
        ' CodDisc, which is 0 when the caller passes 0.
        item.CodDisc = varCodDisc

        ' Strings pass straight to the setters. A Nothing argument reaches SetColumnValue as
        ' Nothing, and no check runs against the 255-character limit.
        item.Disciplina = varDisciplina

        item.TemParametro = varTemParametro

        item.Observacoes = varObservacoes

        ' Arguments follow the schema order without the key, so argument n sets the column at
        ' index n. For example, varPreEscolar is the fifth argument and lands at index 5.
        item.PreEscolar = varPreEscolar

        item.BasReg1C = varBasReg1C

        item.BasReg2C = varBasReg2C

        item.BasReg3C = varBasReg3C

        item.BasRec1C = varBasRec1C

        item.BasRec2C = varBasRec2C

        item.BasRec3C = varBasRec3C

        item.Sec_Regular_CursosGeral = varSec_Regular_CursosGeral

        item.Sec_Regular_CursosCH = varSec_Regular_CursosCH

        item.Sec_Regular_CursosTecnologicos = varSec_Regular_CursosTecnologicos

        item.Sec_Regular_Artistico = varSec_Regular_Artistico

        item.Sec_PlanosProprios = varSec_PlanosProprios

        item.Sec_Profissional = varSec_Profissional

        item.Sec_Recorrente_CursosCH = varSec_Recorrente_CursosCH

        item.Sec_Recorrente_CursosTecnologicos = varSec_Recorrente_CursosTecnologicos

        item.Sec_Recorrente_Artistico = varSec_Recorrente_Artistico

        ' Writes the "CEF" column through Columns.Cef.
        item.Cef = varCef

        item.Efa = varEfa

        item.Artistico_Musica = varArtistico_Musica

        item.Artistico_Danca = varArtistico_Danca

        item.Cet = varCet

        ' A caller passing Nothing here gets Date's default of 1 January 0001, not a null column.
        item.CreatedOn = varCreatedOn

        ' CreatedBy comes only from this argument. This method does not copy the user name given
        ' to Save into it.
        item.CreatedBy = varCreatedBy

        ' ModifiedOn takes a plain Date too, so a row inserted through this method cannot start
        ' with a null ModifiedOn.
        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.BasVocacional = varBasVocacional

        item.Sec_Artistico_ArtesVisuaisEAudioVisuais = varSec_Artistico_ArtesVisuaisEAudioVisuais

        item.Sec_Artistico_Musica = varSec_Artistico_Musica

        item.Sec_Artistico_Danca = varSec_Artistico_Danca

        item.Sec_Recorrente_ArtesVisuaisEAudioVisuais = varSec_Recorrente_ArtesVisuaisEAudioVisuais

        ' Last assignment. After it, each of the 35 non-key columns holds a value from the caller.
        item.Sec_Vocacional = varSec_Vocacional

        ' The user name given to Save comes from the web request when there is one. Otherwise it
        ' comes from the current thread's principal, so this method can also run outside an
        ' ASP.NET request.
        If HttpContext.Current IsNot Nothing Then
            ' HttpContext.Current is Nothing outside a web request, and that is the case this test
            ' separates out.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Thread.CurrentPrincipal supplies the name in console, service or test runs. The name
            ' string is passed on to Save as it is.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites an existing row by key without reading it first. Every column is assigned from
    ''' the arguments, so any value the caller does not pass again is replaced, not kept. That
    ''' includes CreatedOn and CreatedBy.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DisciplinasMISI As Integer, ByVal varCodDisc As Integer, ByVal varDisciplina As String, ByVal varTemParametro As String, ByVal varObservacoes As String, ByVal varPreEscolar As String, ByVal varBasReg1C As String, ByVal varBasReg2C As String, ByVal varBasReg3C As String, ByVal varBasRec1C As String, ByVal varBasRec2C As String, ByVal varBasRec3C As String, ByVal varSec_Regular_CursosGeral As String, ByVal varSec_Regular_CursosCH As String, ByVal varSec_Regular_CursosTecnologicos As String, ByVal varSec_Regular_Artistico As String, ByVal varSec_PlanosProprios As String, ByVal varSec_Profissional As String, ByVal varSec_Recorrente_CursosCH As String, ByVal varSec_Recorrente_CursosTecnologicos As String, ByVal varSec_Recorrente_Artistico As String, ByVal varCef As String, ByVal varEfa As String, ByVal varArtistico_Musica As String, ByVal varArtistico_Danca As String, ByVal varCet As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varBasVocacional As String, ByVal varSec_Artistico_ArtesVisuaisEAudioVisuais As String, ByVal varSec_Artistico_Musica As String, ByVal varSec_Artistico_Danca As String, ByVal varSec_Recorrente_ArtesVisuaisEAudioVisuais As String, ByVal varSec_Vocacional As String)
        ' The new instance starts with defaults and marked new. IsNew is reset further down,
        ' before saving.
        Dim item As New DisciplinasMISI()

        ' The key selects the row to update, so it must be an existing PK_DisciplinasMISI value.
        item.Pk_DisciplinasMISI = varPk_DisciplinasMISI

        ' Argument order matches Insert with the key put first, so argument n+1 sets the column at
        ' index n. For example, varCodDisc is the second argument and lands at index 1.
        item.CodDisc = varCodDisc

        ' Passing Nothing writes Nothing to the column. To leave a text column as it was, the
        ' caller must pass its current value.
        item.Disciplina = varDisciplina

        item.TemParametro = varTemParametro

        item.Observacoes = varObservacoes

        item.PreEscolar = varPreEscolar

        item.BasReg1C = varBasReg1C

        item.BasReg2C = varBasReg2C

        item.BasReg3C = varBasReg3C

        item.BasRec1C = varBasRec1C

        item.BasRec2C = varBasRec2C

        ' Like every assignment here, this replaces the stored BasRec3C with the argument, whether
        ' or not the caller changed it.
        item.BasRec3C = varBasRec3C

        item.Sec_Regular_CursosGeral = varSec_Regular_CursosGeral

        item.Sec_Regular_CursosCH = varSec_Regular_CursosCH

        item.Sec_Regular_CursosTecnologicos = varSec_Regular_CursosTecnologicos

        item.Sec_Regular_Artistico = varSec_Regular_Artistico

        item.Sec_PlanosProprios = varSec_PlanosProprios

        item.Sec_Profissional = varSec_Profissional

        item.Sec_Recorrente_CursosCH = varSec_Recorrente_CursosCH

        item.Sec_Recorrente_CursosTecnologicos = varSec_Recorrente_CursosTecnologicos

        item.Sec_Recorrente_Artistico = varSec_Recorrente_Artistico

        item.Cef = varCef

        item.Efa = varEfa

        item.Artistico_Musica = varArtistico_Musica

        item.Artistico_Danca = varArtistico_Danca

        ' Writes the "CET" column through Columns.Cet.
        item.Cet = varCet

        ' CreatedOn and CreatedBy are written on update as well. Pass the stored values to keep
        ' them.
        item.CreatedOn = varCreatedOn

        ' CreatedBy is overwritten with this argument on every update.
        item.CreatedBy = varCreatedBy

        ' ModifiedOn is taken from the caller, and this method does not stamp the current time. An
        ' Integer or Date argument also cannot clear a column to null here.
        item.ModifiedOn = varModifiedOn

        ' ModifiedBy likewise comes from the argument, separate from the user name given to Save.
        item.ModifiedBy = varModifiedBy

        item.BasVocacional = varBasVocacional

        item.Sec_Artistico_ArtesVisuaisEAudioVisuais = varSec_Artistico_ArtesVisuaisEAudioVisuais

        item.Sec_Artistico_Musica = varSec_Artistico_Musica

        item.Sec_Artistico_Danca = varSec_Artistico_Danca

        item.Sec_Recorrente_ArtesVisuaisEAudioVisuais = varSec_Recorrente_ArtesVisuaisEAudioVisuais

        ' Last column assignment. Every non-key column now holds the caller's value, so the whole
        ' row is replaced.
        item.Sec_Vocacional = varSec_Vocacional

        ' This must be set before Save. The constructor marked the record new, so without this
        ' line Save would insert a fresh row instead of updating the row with this key.
        item.IsNew = False
        ' Same user name lookup as Insert: the web request when present, else the thread
        ' principal.
        If HttpContext.Current IsNot Nothing Then
            ' The user name comes from the web request when one is present.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a web request, the thread principal's name goes to Save, as it does in
            ' Insert.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class
#End Region
End Namespace
