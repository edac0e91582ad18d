' Maps rows of the dbo table M_LinhaMatriculaNotasModulo onto a SubSonic ActiveRecord object: an
' identity key, a nullable link column, per-period integer columns for three periods, free-text
' syntheses, audit columns, and value/description/flag grade groups for three periods plus three
' proposed grades. The table schema is built once in code and kept in the base class's shared
' BaseSchema. The constructors, the Schema property and the positional column accessors all reach
' it through SetSQLProps. Typed properties read and write the base class's column values by the
' names held in the Columns structure. The shared Insert and Update helpers fill every column
' through those properties and then save under the current user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' The class declares no fields of its own; every value lives in the base class's column collection
''' and is reached through GetColumnValue and SetColumnValue. Serializable and the Xml attributes
''' let an instance be serialized. Each nullable integer, date or flag column is written through its
''' non-nullable property, so a NULL column serializes as 0, 1900-01-01 or False.
''' </summary>
<Serializable()> _
Public Class LinhaMatriculaNotasModulo
    Inherits SubSonic.ActiveRecord(Of LinhaMatriculaNotasModulo)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Constructor for a brand-new row. The schema is ensured before anything else, so the column
    ''' list exists before defaults are applied and the object is flagged as new.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        ' Flags the object as new, so a later Save inserts. Update further down clears the same
        ' flag through IsNew so that its save overwrites an existing row instead.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Second constructor for a new row that never calls InitSetDefaults. With False the column
    ''' values are left as they are; with True the base ForceDefaults is used instead. Either way
    ''' the object is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' Only a True argument applies any defaults. Passing False skips both default routines,
        ' unlike the parameterless constructor, which always applies SetDefaults.
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper over the base SetDefaults. It is used by the parameterless, key and
    ''' column-value constructors; the Boolean constructor is the one path that bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied before loading, so loaded values
    ''' replace them and not the other way round. Unlike the new-row constructors, this path does
    ''' not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' The key arrives untyped as Object. The table's only primary key column is the Int32
        ' PK_LinhaMatriculaNotaModulo.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column to a value instead of by key. The Columns structure holds
    ''' the exact database names to pass here; for example, Columns.Fk_LinhaMatriculaModulo holds
    ''' FK_LinhaMatriculaModulo.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' The schema and defaults are set up exactly as in the key constructor before the base
        ' class fills the object from the matching row.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Single entry point for schema setup, called by every constructor and by the Schema property.
    ''' It is Shared because the schema belongs to the type, not to any one instance.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Returns the shared table schema, building it on first use. CreateQuery and every positional
    ''' column accessor read through here, so they get a complete schema even before any instance
    ''' has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema has published it. After that, this is
            ' a plain null test and no rebuild happens.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table definition column by column and publishes it in two places: the base
    ''' class's BaseSchema and the schema registry of the named provider. The IsSchemaInitialized
    ''' guard skips the whole build once initialization has happened.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            ' The table is bound to the provider named SubSonicProviderEnsinoBasico. The same name
            ' is used again after the last column to register the finished schema, so the two
            ' strings have to stay in step.
            Dim tblSchema As SubSonic.TableSchema.Table = New SubSonic.TableSchema.Table("M_LinhaMatriculaNotasModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' Starts from an empty collection. The order of the Add calls below fixes each
            ' column's index, and the ...Column accessors further down read by position, from 0
            ' for the key through 35 for NotaProposta3PPositiva.
            tblSchema.Columns = New SubSonic.TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            ' Index 0 is the key. AutoIncrement True marks its value as produced by the database
            ' identity rather than supplied by the caller.
            Dim colvarPkLinhaMatriculaNotaModulo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPkLinhaMatriculaNotaModulo.ColumnName = "PK_LinhaMatriculaNotaModulo"
            colvarPkLinhaMatriculaNotaModulo.DataType = DbType.Int32
            colvarPkLinhaMatriculaNotaModulo.MaxLength = 0
            colvarPkLinhaMatriculaNotaModulo.AutoIncrement = True
            ' The key is the only column declared not nullable. Every column added after it sets
            ' IsNullable to True.
            colvarPkLinhaMatriculaNotaModulo.IsNullable = False
            colvarPkLinhaMatriculaNotaModulo.IsPrimaryKey = True
            colvarPkLinhaMatriculaNotaModulo.IsForeignKey = False
            colvarPkLinhaMatriculaNotaModulo.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkLinhaMatriculaNotaModulo)
            ' Index 1 is a nullable Int32 link column. Despite the FK_ prefix, IsForeignKey is
            ' False here, as it is for every FK_ column in this schema, so the schema itself
            ' records no relation to another table.
            Dim colvarFkLinhaMatriculaModulo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkLinhaMatriculaModulo.ColumnName = "FK_LinhaMatriculaModulo"
            colvarFkLinhaMatriculaModulo.DataType = DbType.Int32
            colvarFkLinhaMatriculaModulo.MaxLength = 0
            colvarFkLinhaMatriculaModulo.AutoIncrement = False
            colvarFkLinhaMatriculaModulo.IsNullable = True
            colvarFkLinhaMatriculaModulo.IsPrimaryKey = False
            colvarFkLinhaMatriculaModulo.IsForeignKey = False
            colvarFkLinhaMatriculaModulo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkLinhaMatriculaModulo)
            ' Indexes 2 to 7 come in per-period pairs: an FK_AvaliacaoQuantitativaQualitativa
            ' column followed by an FK_Alinea column, first for period 1, then period 2, then
            ' period 3.
            Dim colvarFkAvaliacaoQuantitativaQualitativa1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.DataType = DbType.Int32
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.MaxLength = 0
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.AutoIncrement = False
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsNullable = True
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsPrimaryKey = False
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsForeignKey = False
            colvarFkAvaliacaoQuantitativaQualitativa1Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkAvaliacaoQuantitativaQualitativa1Periodo)
            ' Index 3 is the period 1 partner of the column above, with the same nullable Int32
            ' shape and MaxLength 0.
            Dim colvarFkAlinea1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkAlinea1Periodo.ColumnName = "FK_Alinea1Periodo"
            colvarFkAlinea1Periodo.DataType = DbType.Int32
            colvarFkAlinea1Periodo.MaxLength = 0
            colvarFkAlinea1Periodo.AutoIncrement = False
            colvarFkAlinea1Periodo.IsNullable = True
            colvarFkAlinea1Periodo.IsPrimaryKey = False
            colvarFkAlinea1Periodo.IsForeignKey = False
            colvarFkAlinea1Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkAlinea1Periodo)
            ' Index 4 opens the period 2 pair.
            Dim colvarFkAvaliacaoQuantitativaQualitativa2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.DataType = DbType.Int32
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.MaxLength = 0
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.AutoIncrement = False
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsNullable = True
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsPrimaryKey = False
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsForeignKey = False
            colvarFkAvaliacaoQuantitativaQualitativa2Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkAvaliacaoQuantitativaQualitativa2Periodo)
            ' Index 5 completes the period 2 pair.
            Dim colvarFkAlinea2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkAlinea2Periodo.ColumnName = "FK_Alinea2Periodo"
            colvarFkAlinea2Periodo.DataType = DbType.Int32
            colvarFkAlinea2Periodo.MaxLength = 0
            colvarFkAlinea2Periodo.AutoIncrement = False
            colvarFkAlinea2Periodo.IsNullable = True
            colvarFkAlinea2Periodo.IsPrimaryKey = False
            colvarFkAlinea2Periodo.IsForeignKey = False
            colvarFkAlinea2Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkAlinea2Periodo)
            ' Index 6 opens the period 3 pair. After FK_Alinea3Periodo at index 7, the layout
            ' switches to synthesis/proposal pairs.
            Dim colvarFkAvaliacaoQuantitativaQualitativa3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.DataType = DbType.Int32
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.MaxLength = 0
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.AutoIncrement = False
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsNullable = True
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsPrimaryKey = False
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsForeignKey = False
            colvarFkAvaliacaoQuantitativaQualitativa3Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkAvaliacaoQuantitativaQualitativa3Periodo)
            Dim colvarFkAlinea3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkAlinea3Periodo.ColumnName = "FK_Alinea3Periodo"
            colvarFkAlinea3Periodo.DataType = DbType.Int32
            colvarFkAlinea3Periodo.MaxLength = 0
            colvarFkAlinea3Periodo.AutoIncrement = False
            colvarFkAlinea3Periodo.IsNullable = True
            colvarFkAlinea3Periodo.IsPrimaryKey = False
            colvarFkAlinea3Periodo.IsForeignKey = False
            colvarFkAlinea3Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkAlinea3Periodo)
            ' Indexes 8 to 13 alternate a text synthesis and an FK_PropostaAvaliacao integer for
            ' each period. The synthesis columns are AnsiString with MaxLength Integer.MaxValue,
            ' so no practical length limit is declared for them, unlike the 50- and 250-character
            ' text columns further down.
            Dim colvarSintese1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarSintese1Periodo.ColumnName = "Sintese1Periodo"
            colvarSintese1Periodo.DataType = DbType.AnsiString
            colvarSintese1Periodo.MaxLength = Integer.MaxValue
            colvarSintese1Periodo.AutoIncrement = False
            colvarSintese1Periodo.IsNullable = True
            colvarSintese1Periodo.IsPrimaryKey = False
            colvarSintese1Periodo.IsForeignKey = False
            colvarSintese1Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarSintese1Periodo)
            ' Index 9 is the period 1 proposal integer. It sits after its synthesis rather than
            ' beside the other period 1 integers at indexes 2 and 3.
            Dim colvarFkPropostaAvaliacao1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkPropostaAvaliacao1Periodo.ColumnName = "FK_PropostaAvaliacao1Periodo"
            colvarFkPropostaAvaliacao1Periodo.DataType = DbType.Int32
            colvarFkPropostaAvaliacao1Periodo.MaxLength = 0
            colvarFkPropostaAvaliacao1Periodo.AutoIncrement = False
            colvarFkPropostaAvaliacao1Periodo.IsNullable = True
            colvarFkPropostaAvaliacao1Periodo.IsPrimaryKey = False
            colvarFkPropostaAvaliacao1Periodo.IsForeignKey = False
            colvarFkPropostaAvaliacao1Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkPropostaAvaliacao1Periodo)
            ' Index 10 is the period 2 synthesis, declared as the same unbounded AnsiString as
            ' Sintese1Periodo.
            Dim colvarSintese2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarSintese2Periodo.ColumnName = "Sintese2Periodo"
            colvarSintese2Periodo.DataType = DbType.AnsiString
            colvarSintese2Periodo.MaxLength = Integer.MaxValue
            colvarSintese2Periodo.AutoIncrement = False
            colvarSintese2Periodo.IsNullable = True
            colvarSintese2Periodo.IsPrimaryKey = False
            colvarSintese2Periodo.IsForeignKey = False
            colvarSintese2Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarSintese2Periodo)
            ' Index 11 is the period 2 proposal integer.
            Dim colvarFkPropostaAvaliacao2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkPropostaAvaliacao2Periodo.ColumnName = "FK_PropostaAvaliacao2Periodo"
            colvarFkPropostaAvaliacao2Periodo.DataType = DbType.Int32
            colvarFkPropostaAvaliacao2Periodo.MaxLength = 0
            colvarFkPropostaAvaliacao2Periodo.AutoIncrement = False
            colvarFkPropostaAvaliacao2Periodo.IsNullable = True
            colvarFkPropostaAvaliacao2Periodo.IsPrimaryKey = False
            colvarFkPropostaAvaliacao2Periodo.IsForeignKey = False
            colvarFkPropostaAvaliacao2Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkPropostaAvaliacao2Periodo)
            ' Index 12 is the period 3 synthesis. FK_PropostaAvaliacao3Periodo at index 13 then
            ' closes the per-period block.
            Dim colvarSintese3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarSintese3Periodo.ColumnName = "Sintese3Periodo"
            colvarSintese3Periodo.DataType = DbType.AnsiString
            colvarSintese3Periodo.MaxLength = Integer.MaxValue
            colvarSintese3Periodo.AutoIncrement = False
            colvarSintese3Periodo.IsNullable = True
            colvarSintese3Periodo.IsPrimaryKey = False
            colvarSintese3Periodo.IsForeignKey = False
            colvarSintese3Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarSintese3Periodo)
            Dim colvarFkPropostaAvaliacao3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkPropostaAvaliacao3Periodo.ColumnName = "FK_PropostaAvaliacao3Periodo"
            colvarFkPropostaAvaliacao3Periodo.DataType = DbType.Int32
            colvarFkPropostaAvaliacao3Periodo.MaxLength = 0
            colvarFkPropostaAvaliacao3Periodo.AutoIncrement = False
            colvarFkPropostaAvaliacao3Periodo.IsNullable = True
            colvarFkPropostaAvaliacao3Periodo.IsPrimaryKey = False
            colvarFkPropostaAvaliacao3Periodo.IsForeignKey = False
            colvarFkPropostaAvaliacao3Periodo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkPropostaAvaliacao3Periodo)
            ' Indexes 14 to 17 are audit columns: two nullable DateTime stamps and two
            ' 50-character AnsiString user names. No code in this class stamps them; Insert and
            ' Update copy whatever values the caller passes.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)
            ' Index 15 allows 50 characters, the same limit as the grade value columns that
            ' follow.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)
            ' Index 16 is the modification stamp, nullable like CreatedOn.
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)
            ' Indexes 18 to 26 repeat a three-column group for periods 1, 2 and 3: a 50-character
            ' grade value, a 250-character description and a nullable Boolean flag ending in
            ' Positiva.
            Dim colvarNota1P As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota1P.ColumnName = "Nota1P"
            colvarNota1P.DataType = DbType.AnsiString
            colvarNota1P.MaxLength = 50
            colvarNota1P.AutoIncrement = False
            colvarNota1P.IsNullable = True
            colvarNota1P.IsPrimaryKey = False
            colvarNota1P.IsForeignKey = False
            colvarNota1P.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota1P)
            ' Index 19 is the description in the period 1 group; it allows 250 characters against
            ' 50 for the grade value itself.
            Dim colvarNota1PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota1PDescricao.ColumnName = "Nota1PDescricao"
            colvarNota1PDescricao.DataType = DbType.AnsiString
            colvarNota1PDescricao.MaxLength = 250
            colvarNota1PDescricao.AutoIncrement = False
            colvarNota1PDescricao.IsNullable = True
            colvarNota1PDescricao.IsPrimaryKey = False
            colvarNota1PDescricao.IsForeignKey = False
            colvarNota1PDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota1PDescricao)
            ' Index 20 is a nullable Boolean, which the Nota1PPositiva property reads back as
            ' False when it is NULL.
            Dim colvarNota1PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota1PPositiva.ColumnName = "Nota1PPositiva"
            colvarNota1PPositiva.DataType = DbType.Boolean
            colvarNota1PPositiva.MaxLength = 0
            colvarNota1PPositiva.AutoIncrement = False
            colvarNota1PPositiva.IsNullable = True
            colvarNota1PPositiva.IsPrimaryKey = False
            colvarNota1PPositiva.IsForeignKey = False
            colvarNota1PPositiva.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota1PPositiva)
            ' Index 21 starts the period 2 group, identical in types and lengths to period 1.
            Dim colvarNota2P As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota2P.ColumnName = "Nota2P"
            colvarNota2P.DataType = DbType.AnsiString
            colvarNota2P.MaxLength = 50
            colvarNota2P.AutoIncrement = False
            colvarNota2P.IsNullable = True
            colvarNota2P.IsPrimaryKey = False
            colvarNota2P.IsForeignKey = False
            colvarNota2P.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota2P)
            Dim colvarNota2PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota2PDescricao.ColumnName = "Nota2PDescricao"
            colvarNota2PDescricao.DataType = DbType.AnsiString
            colvarNota2PDescricao.MaxLength = 250
            colvarNota2PDescricao.AutoIncrement = False
            colvarNota2PDescricao.IsNullable = True
            colvarNota2PDescricao.IsPrimaryKey = False
            colvarNota2PDescricao.IsForeignKey = False
            colvarNota2PDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota2PDescricao)
            Dim colvarNota2PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota2PPositiva.ColumnName = "Nota2PPositiva"
            colvarNota2PPositiva.DataType = DbType.Boolean
            colvarNota2PPositiva.MaxLength = 0
            colvarNota2PPositiva.AutoIncrement = False
            colvarNota2PPositiva.IsNullable = True
            colvarNota2PPositiva.IsPrimaryKey = False
            colvarNota2PPositiva.IsForeignKey = False
            colvarNota2PPositiva.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota2PPositiva)
            ' Index 24 starts the period 3 group.
            Dim colvarNota3P As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota3P.ColumnName = "Nota3P"
            colvarNota3P.DataType = DbType.AnsiString
            colvarNota3P.MaxLength = 50
            colvarNota3P.AutoIncrement = False
            colvarNota3P.IsNullable = True
            colvarNota3P.IsPrimaryKey = False
            colvarNota3P.IsForeignKey = False
            colvarNota3P.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota3P)
            Dim colvarNota3PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota3PDescricao.ColumnName = "Nota3PDescricao"
            colvarNota3PDescricao.DataType = DbType.AnsiString
            colvarNota3PDescricao.MaxLength = 250
            colvarNota3PDescricao.AutoIncrement = False
            colvarNota3PDescricao.IsNullable = True
            colvarNota3PDescricao.IsPrimaryKey = False
            colvarNota3PDescricao.IsForeignKey = False
            colvarNota3PDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota3PDescricao)
            Dim colvarNota3PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNota3PPositiva.ColumnName = "Nota3PPositiva"
            colvarNota3PPositiva.DataType = DbType.Boolean
            colvarNota3PPositiva.MaxLength = 0
            colvarNota3PPositiva.AutoIncrement = False
            colvarNota3PPositiva.IsNullable = True
            colvarNota3PPositiva.IsPrimaryKey = False
            colvarNota3PPositiva.IsForeignKey = False
            colvarNota3PPositiva.IsReadOnly = False
            tblSchema.Columns.Add(colvarNota3PPositiva)
            ' Indexes 27 to 35 repeat the same value/description/flag group for the proposed
            ' grades of periods 1, 2 and 3.
            Dim colvarNotaProposta1P As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta1P.ColumnName = "NotaProposta1P"
            colvarNotaProposta1P.DataType = DbType.AnsiString
            colvarNotaProposta1P.MaxLength = 50
            colvarNotaProposta1P.AutoIncrement = False
            colvarNotaProposta1P.IsNullable = True
            colvarNotaProposta1P.IsPrimaryKey = False
            colvarNotaProposta1P.IsForeignKey = False
            colvarNotaProposta1P.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta1P)
            Dim colvarNotaProposta1PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta1PDescricao.ColumnName = "NotaProposta1PDescricao"
            colvarNotaProposta1PDescricao.DataType = DbType.AnsiString
            colvarNotaProposta1PDescricao.MaxLength = 250
            colvarNotaProposta1PDescricao.AutoIncrement = False
            colvarNotaProposta1PDescricao.IsNullable = True
            colvarNotaProposta1PDescricao.IsPrimaryKey = False
            colvarNotaProposta1PDescricao.IsForeignKey = False
            colvarNotaProposta1PDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta1PDescricao)
            Dim colvarNotaProposta1PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta1PPositiva.ColumnName = "NotaProposta1PPositiva"
            colvarNotaProposta1PPositiva.DataType = DbType.Boolean
            colvarNotaProposta1PPositiva.MaxLength = 0
            colvarNotaProposta1PPositiva.AutoIncrement = False
            colvarNotaProposta1PPositiva.IsNullable = True
            colvarNotaProposta1PPositiva.IsPrimaryKey = False
            colvarNotaProposta1PPositiva.IsForeignKey = False
            colvarNotaProposta1PPositiva.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta1PPositiva)
            ' Index 30 starts the proposed-grade group for period 2.
            Dim colvarNotaProposta2P As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta2P.ColumnName = "NotaProposta2P"
            colvarNotaProposta2P.DataType = DbType.AnsiString
            colvarNotaProposta2P.MaxLength = 50
            colvarNotaProposta2P.AutoIncrement = False
            colvarNotaProposta2P.IsNullable = True
            colvarNotaProposta2P.IsPrimaryKey = False
            colvarNotaProposta2P.IsForeignKey = False
            colvarNotaProposta2P.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta2P)
            Dim colvarNotaProposta2PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta2PDescricao.ColumnName = "NotaProposta2PDescricao"
            colvarNotaProposta2PDescricao.DataType = DbType.AnsiString
            colvarNotaProposta2PDescricao.MaxLength = 250
            colvarNotaProposta2PDescricao.AutoIncrement = False
            colvarNotaProposta2PDescricao.IsNullable = True
            colvarNotaProposta2PDescricao.IsPrimaryKey = False
            colvarNotaProposta2PDescricao.IsForeignKey = False
            colvarNotaProposta2PDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta2PDescricao)
            Dim colvarNotaProposta2PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta2PPositiva.ColumnName = "NotaProposta2PPositiva"
            colvarNotaProposta2PPositiva.DataType = DbType.Boolean
            colvarNotaProposta2PPositiva.MaxLength = 0
            colvarNotaProposta2PPositiva.AutoIncrement = False
            colvarNotaProposta2PPositiva.IsNullable = True
            colvarNotaProposta2PPositiva.IsPrimaryKey = False
            colvarNotaProposta2PPositiva.IsForeignKey = False
            colvarNotaProposta2PPositiva.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta2PPositiva)
            ' Index 33 starts the proposed-grade group for period 3.
            Dim colvarNotaProposta3P As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta3P.ColumnName = "NotaProposta3P"
            colvarNotaProposta3P.DataType = DbType.AnsiString
            colvarNotaProposta3P.MaxLength = 50
            colvarNotaProposta3P.AutoIncrement = False
            colvarNotaProposta3P.IsNullable = True
            colvarNotaProposta3P.IsPrimaryKey = False
            colvarNotaProposta3P.IsForeignKey = False
            colvarNotaProposta3P.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta3P)
            Dim colvarNotaProposta3PDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta3PDescricao.ColumnName = "NotaProposta3PDescricao"
            colvarNotaProposta3PDescricao.DataType = DbType.AnsiString
            colvarNotaProposta3PDescricao.MaxLength = 250
            colvarNotaProposta3PDescricao.AutoIncrement = False
            colvarNotaProposta3PDescricao.IsNullable = True
            colvarNotaProposta3PDescricao.IsPrimaryKey = False
            colvarNotaProposta3PDescricao.IsForeignKey = False
            colvarNotaProposta3PDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta3PDescricao)
            ' Index 35 is the last column. A new column appended after it needs only a new
            ' accessor at index 36; one inserted earlier shifts every later index and forces the
            ' positional accessors to be renumbered.
            Dim colvarNotaProposta3PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNotaProposta3PPositiva.ColumnName = "NotaProposta3PPositiva"
            colvarNotaProposta3PPositiva.DataType = DbType.Boolean
            colvarNotaProposta3PPositiva.MaxLength = 0
            colvarNotaProposta3PPositiva.AutoIncrement = False
            colvarNotaProposta3PPositiva.IsNullable = True
            colvarNotaProposta3PPositiva.IsPrimaryKey = False
            colvarNotaProposta3PPositiva.IsForeignKey = False
            colvarNotaProposta3PPositiva.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaProposta3PPositiva)
            ' BaseSchema is assigned only after all 36 columns have been added, so the Schema
            ' property returns the complete column list once this has run.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_LinhaMatriculaNotasModulo", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic query over this table. Going through Schema builds the schema on demand if
    ''' no instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As SubSonic.Query
        Return New SubSonic.Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The primary key is read as a plain Integer rather than a nullable one. The XML attribute
    ''' names in this region follow the property spelling, for example Pk_ rather than the column's
    ''' PK_.
    ''' </summary>
    <XmlAttribute("Pk_LinhaMatriculaNotaModulo")> _
    Public Property Pk_LinhaMatriculaNotaModulo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatriculaNotaModulo)
        End Get
        Set
            ' Update sets this key to choose which existing row it overwrites.
            SetColumnValue(Columns.Pk_LinhaMatriculaNotaModulo, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable Int32 column exposed as a non-nullable Int32. A database NULL reads as 0, so 0
    ''' and NULL look the same here; Fk_LinhaMatriculaModuloHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("Fk_LinhaMatriculaModulo")> _
    Public Property Fk_LinhaMatriculaModulo As Int32
        Get
            ' The value is read as Int32? so that a NULL arrives as Nothing instead of failing a
            ' cast to Int32.
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_LinhaMatriculaModulo)
            If ret Is Nothing Then
                Return 0
            Else
                ' ret is known to be non-null here. Returning it as Int32 relies on an implicit
                ' narrowing conversion from Int32?, which VB accepts only with Option Strict Off.
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            ' The setter takes Int32, so it always stores a number and cannot store NULL; clearing
            ' the column goes through the HasValue property instead.
            SetColumnValue(Columns.Fk_LinhaMatriculaModulo, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag kept out of XML. Getting it reports whether the column holds a value. Setting
    ''' False writes NULL; setting True writes 0 only when the column is currently NULL. Example:
    ''' with the column at 12, True leaves 12; False makes it NULL; True again then makes it 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_LinhaMatriculaModuloHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_LinhaMatriculaModulo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_LinhaMatriculaModulo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_LinhaMatriculaModulo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                ' Reached only when the flag is being set True and the column is NULL. The And in
                ' the condition does not short-circuit, but value is already True in that branch,
                ' so only the Is Nothing test decides. An existing value is never replaced with 0.
                SetColumnValue(Columns.Fk_LinhaMatriculaModulo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 2, period 1, with the same mapping of NULL to 0. A 0 written through the setter is
    ''' stored as a real 0, not as NULL.
    ''' </summary>
    <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa1Periodo")> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa1Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for the column above. False clears it to NULL, and True writes 0 only if
    ''' it was NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_AvaliacaoQuantitativaQualitativa1PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' FK_Alinea1Periodo, index 3, where NULL likewise reads as 0.
    ''' </summary>
    <XmlAttribute("Fk_Alinea1Periodo")> _
    Public Property Fk_Alinea1Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_Alinea1Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_Alinea1Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter above cannot show NULL, so this flag is the only property here that separates an
    ''' unset FK_Alinea1Periodo from a stored 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_Alinea1PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_Alinea1Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Alinea1Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Alinea1Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_Alinea1Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Period 2 counterpart of Fk_AvaliacaoQuantitativaQualitativa1Periodo, at index 4. It returns
    ''' 0 for NULL.
    ''' </summary>
    <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa2Periodo")> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa2Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting this False is the only way through this class's properties to put NULL back into the
    ''' period 2 column; the Int32 setter cannot.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_AvaliacaoQuantitativaQualitativa2PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 5, the period 2 FK_Alinea column, read with the same NULL-to-0 rule.
    ''' </summary>
    <XmlAttribute("Fk_Alinea2Periodo")> _
    Public Property Fk_Alinea2Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_Alinea2Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_Alinea2Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three cases as the other HasValue setters: False gives NULL, True on NULL
    ''' gives 0, and True on a value leaves that value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_Alinea2PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_Alinea2Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Alinea2Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Alinea2Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_Alinea2Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Period 3 counterpart at index 6.
    ''' </summary>
    <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa3Periodo")> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa3Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports NULL for the period 3 column that the Int32 getter would show as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_AvaliacaoQuantitativaQualitativa3PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 7, the last of the per-period integer pairs.
    ''' </summary>
    <XmlAttribute("Fk_Alinea3Periodo")> _
    Public Property Fk_Alinea3Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_Alinea3Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_Alinea3Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for FK_Alinea3Periodo, excluded from XML like every HasValue property.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_Alinea3PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_Alinea3Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Alinea3Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Alinea3Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_Alinea3Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain String mapping. Unlike the integer columns, NULL comes back as Nothing rather than a
    ''' default value, which is why the text columns have no HasValue companions.
    ''' </summary>
    <XmlAttribute("Sintese1Periodo")> _
    Public Property Sintese1Periodo As String
        Get
            Return GetColumnValue(Of String)(Columns.Sintese1Periodo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sintese1Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Index 9, the period 1 proposal integer, also reading NULL as 0.
    ''' </summary>
    <XmlAttribute("Fk_PropostaAvaliacao1Periodo")> _
    Public Property Fk_PropostaAvaliacao1Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao1Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinguishes a NULL FK_PropostaAvaliacao1Periodo from a stored 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_PropostaAvaliacao1PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao1Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao1Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Period 2 synthesis; assigning Nothing stores NULL, unlike the integer setters.
    ''' </summary>
    <XmlAttribute("Sintese2Periodo")> _
    Public Property Sintese2Periodo As String
        Get
            Return GetColumnValue(Of String)(Columns.Sintese2Periodo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sintese2Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Index 11, the period 2 proposal integer.
    ''' </summary>
    <XmlAttribute("Fk_PropostaAvaliacao2Periodo")> _
    Public Property Fk_PropostaAvaliacao2Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao2Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for the period 2 proposal column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_PropostaAvaliacao2PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao2Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao2Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Period 3 synthesis, index 12.
    ''' </summary>
    <XmlAttribute("Sintese3Periodo")> _
    Public Property Sintese3Periodo As String
        Get
            Return GetColumnValue(Of String)(Columns.Sintese3Periodo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sintese3Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Index 13, the period 3 proposal integer.
    ''' </summary>
    <XmlAttribute("Fk_PropostaAvaliacao3Periodo")> _
    Public Property Fk_PropostaAvaliacao3Periodo As Int32
        Get
            Dim ret = GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao3Periodo)
            If ret Is Nothing Then
                Return 0
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for the period 3 proposal column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_PropostaAvaliacao3PeriodoHasValue]() As Boolean
        Get
            If GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao3Periodo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_PropostaAvaliacao3Periodo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The DateTime columns read NULL as 1 January 1900 rather than 0. A caller comparing against
    ''' that date cannot tell a stored 1900-01-01 from a NULL; CreatedOnHasValue can.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Dim ret = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If ret Is Nothing Then
                ' A fresh DateTime is built on every read, with the year, month and day set to
                ' 1900, 1 and 1.
                Return New DateTime(1900, 1, 1)
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [CreatedOnHasValue]() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                ' Setting the flag True on a NULL stamp writes 1900-01-01, the same date the
                ' getter already returned for NULL. The visible value does not change, but the
                ' column stops being NULL.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The schema declares 50 characters for this column; this setter does not check the length.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 reading of NULL as CreatedOn, applied to the modification stamp.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Dim ret = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If ret Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for ModifiedOn, with the same 1900-01-01 seeding when it is set True on a
    ''' NULL column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue]() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Audit user name for the last change, passed through with no length or content check.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Period 1 grade value, kept as text up to 50 characters rather than as a number.
    ''' </summary>
    <XmlAttribute("Nota1P")> _
    Public Property Nota1P As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota1P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota1P, value)
        End Set
    End Property

    ''' <summary>
    ''' Description for the period 1 grade, up to 250 characters.
    ''' </summary>
    <XmlAttribute("Nota1PDescricao")> _
    Public Property Nota1PDescricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota1PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota1PDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False, so a missing flag and an explicit False look the same unless
    ''' Nota1PPositivaHasValue is checked.
    ''' </summary>
    <XmlAttribute("Nota1PPositiva")> _
    Public Property Nota1PPositiva As Boolean
        Get
            Dim ret = GetColumnValue(Of Boolean?)(Columns.Nota1PPositiva)
            If ret Is Nothing Then
                Return False
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Nota1PPositiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Nota1PPositivaHasValue]() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Nota1PPositiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Boolean? = GetColumnValue(Of Boolean?)(Columns.Nota1PPositiva)
            If (Not value) Then
                SetColumnValue(Columns.Nota1PPositiva, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                ' A NULL flag becomes a stored False, which the getter already reported, so only
                ' the HasValue result changes.
                SetColumnValue(Columns.Nota1PPositiva, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Period 2 grade value, text of up to 50 characters.
    ''' </summary>
    <XmlAttribute("Nota2P")> _
    Public Property Nota2P As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota2P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota2P, value)
        End Set
    End Property

    <XmlAttribute("Nota2PDescricao")> _
    Public Property Nota2PDescricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota2PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota2PDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' Period 2 flag, again reading NULL as False.
    ''' </summary>
    <XmlAttribute("Nota2PPositiva")> _
    Public Property Nota2PPositiva As Boolean
        Get
            Dim ret = GetColumnValue(Of Boolean?)(Columns.Nota2PPositiva)
            If ret Is Nothing Then
                Return False
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Nota2PPositiva, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears the period 2 flag to NULL; True seeds False only when it was NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Nota2PPositivaHasValue]() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Nota2PPositiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Boolean? = GetColumnValue(Of Boolean?)(Columns.Nota2PPositiva)
            If (Not value) Then
                SetColumnValue(Columns.Nota2PPositiva, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Nota2PPositiva, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Period 3 grade value.
    ''' </summary>
    <XmlAttribute("Nota3P")> _
    Public Property Nota3P As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota3P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota3P, value)
        End Set
    End Property

    <XmlAttribute("Nota3PDescricao")> _
    Public Property Nota3PDescricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota3PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota3PDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' Period 3 flag, with NULL read as False.
    ''' </summary>
    <XmlAttribute("Nota3PPositiva")> _
    Public Property Nota3PPositiva As Boolean
        Get
            Dim ret = GetColumnValue(Of Boolean?)(Columns.Nota3PPositiva)
            If ret Is Nothing Then
                Return False
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Nota3PPositiva, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for Nota3PPositiva.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Nota3PPositivaHasValue]() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Nota3PPositiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Boolean? = GetColumnValue(Of Boolean?)(Columns.Nota3PPositiva)
            If (Not value) Then
                SetColumnValue(Columns.Nota3PPositiva, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.Nota3PPositiva, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Proposed grade for period 1, held in a separate column group from Nota1P.
    ''' </summary>
    <XmlAttribute("NotaProposta1P")> _
    Public Property NotaProposta1P As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta1P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta1P, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta1PDescricao")> _
    Public Property NotaProposta1PDescricao As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta1PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta1PDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' Proposed-grade flag for period 1, with NULL read as False.
    ''' </summary>
    <XmlAttribute("NotaProposta1PPositiva")> _
    Public Property NotaProposta1PPositiva As Boolean
        Get
            Dim ret = GetColumnValue(Of Boolean?)(Columns.NotaProposta1PPositiva)
            If ret Is Nothing Then
                Return False
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NotaProposta1PPositiva, value)
        End Set
    End Property

    ''' <summary>
    ''' Separates a NULL proposed flag for period 1 from a stored False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [NotaProposta1PPositivaHasValue]() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.NotaProposta1PPositiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaProposta1PPositiva)
            If (Not value) Then
                SetColumnValue(Columns.NotaProposta1PPositiva, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.NotaProposta1PPositiva, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Proposed grade for period 2.
    ''' </summary>
    <XmlAttribute("NotaProposta2P")> _
    Public Property NotaProposta2P As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta2P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta2P, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta2PDescricao")> _
    Public Property NotaProposta2PDescricao As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta2PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta2PDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' Proposed-grade flag for period 2.
    ''' </summary>
    <XmlAttribute("NotaProposta2PPositiva")> _
    Public Property NotaProposta2PPositiva As Boolean
        Get
            Dim ret = GetColumnValue(Of Boolean?)(Columns.NotaProposta2PPositiva)
            If ret Is Nothing Then
                Return False
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NotaProposta2PPositiva, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for NotaProposta2PPositiva.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [NotaProposta2PPositivaHasValue]() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.NotaProposta2PPositiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaProposta2PPositiva)
            If (Not value) Then
                SetColumnValue(Columns.NotaProposta2PPositiva, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.NotaProposta2PPositiva, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Proposed grade for period 3.
    ''' </summary>
    <XmlAttribute("NotaProposta3P")> _
    Public Property NotaProposta3P As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta3P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta3P, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta3PDescricao")> _
    Public Property NotaProposta3PDescricao As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta3PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta3PDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' The last mapped column, index 35; NULL reads as False.
    ''' </summary>
    <XmlAttribute("NotaProposta3PPositiva")> _
    Public Property NotaProposta3PPositiva As Boolean
        Get
            Dim ret = GetColumnValue(Of Boolean?)(Columns.NotaProposta3PPositiva)
            If ret Is Nothing Then
                Return False
            Else
                Return ret
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NotaProposta3PPositiva, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for the last column, following the same False-gives-NULL, True-seeds-False
    ''' rule.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [NotaProposta3PPositivaHasValue]() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.NotaProposta3PPositiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim itm As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaProposta3PPositiva)
            If (Not value) Then
                SetColumnValue(Columns.NotaProposta3PPositiva, Nothing)
            ElseIf (value And (itm Is Nothing)) Then
                SetColumnValue(Columns.NotaProposta3PPositiva, False)
            End If
        End Set
    End Property

#End Region

#Region "Inserting and Updating Methods"

    ''' <summary>
    ''' Creates and saves a new row from one argument per column, the key excepted. The integer,
    ''' date and flag arguments are non-nullable, so each of those columns receives a concrete
    ''' value: passing 0, a date or False stores exactly that, never NULL. String arguments passed
    ''' as Nothing go through to the string setters unchanged.
    ''' </summary>
    Public Shared Sub Insert(varFk_LinhaMatriculaModulo As Int32, varFk_AvaliacaoQuantitativaQualitativa1Periodo As Int32, varFk_Alinea1Periodo As Int32, varFk_AvaliacaoQuantitativaQualitativa2Periodo As Int32, varFk_Alinea2Periodo As Int32, varFk_AvaliacaoQuantitativaQualitativa3Periodo As Int32, varFk_Alinea3Periodo As Int32, varSintese1Periodo As String, varFk_PropostaAvaliacao1Periodo As Int32, varSintese2Periodo As String, varFk_PropostaAvaliacao2Periodo As Int32, varSintese3Periodo As String, varFk_PropostaAvaliacao3Periodo As Int32, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varNota1P As String, varNota1PDescricao As String, varNota1PPositiva As Boolean, varNota2P As String, varNota2PDescricao As String, varNota2PPositiva As Boolean, varNota3P As String, varNota3PDescricao As String, varNota3PPositiva As Boolean, varNotaProposta1P As String, varNotaProposta1PDescricao As String, varNotaProposta1PPositiva As Boolean, varNotaProposta2P As String, varNotaProposta2PDescricao As String, varNotaProposta2PPositiva As Boolean, varNotaProposta3P As String, varNotaProposta3PDescricao As String, varNotaProposta3PPositiva As Boolean)
        ' The parameterless constructor applies defaults and marks the object new, so the Save at
        ' the end is an insert.
        Dim item As New LinhaMatriculaNotasModulo()

        ' Each assignment below goes through the typed property, so the same column names from the
        ' Columns structure are used as in normal property access.
        item.Fk_LinhaMatriculaModulo = varFk_LinhaMatriculaModulo

        item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo

        item.Fk_Alinea1Periodo = varFk_Alinea1Periodo

        item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo

        item.Fk_Alinea2Periodo = varFk_Alinea2Periodo

        item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo

        item.Fk_Alinea3Periodo = varFk_Alinea3Periodo

        item.Sintese1Periodo = varSintese1Periodo

        item.Fk_PropostaAvaliacao1Periodo = varFk_PropostaAvaliacao1Periodo

        item.Sintese2Periodo = varSintese2Periodo

        item.Fk_PropostaAvaliacao2Periodo = varFk_PropostaAvaliacao2Periodo

        item.Sintese3Periodo = varSintese3Periodo

        item.Fk_PropostaAvaliacao3Periodo = varFk_PropostaAvaliacao3Periodo

        ' The audit columns take the arguments as given; this method supplies no current time or
        ' user for them.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Nota1P = varNota1P

        item.Nota1PDescricao = varNota1PDescricao

        item.Nota1PPositiva = varNota1PPositiva

        item.Nota2P = varNota2P

        item.Nota2PDescricao = varNota2PDescricao

        item.Nota2PPositiva = varNota2PPositiva

        item.Nota3P = varNota3P

        item.Nota3PDescricao = varNota3PDescricao

        item.Nota3PPositiva = varNota3PPositiva

        item.NotaProposta1P = varNotaProposta1P

        item.NotaProposta1PDescricao = varNotaProposta1PDescricao

        item.NotaProposta1PPositiva = varNotaProposta1PPositiva

        item.NotaProposta2P = varNotaProposta2P

        item.NotaProposta2PDescricao = varNotaProposta2PDescricao

        item.NotaProposta2PPositiva = varNotaProposta2PPositiva

        item.NotaProposta3P = varNotaProposta3P

        item.NotaProposta3PDescricao = varNotaProposta3PDescricao

        item.NotaProposta3PPositiva = varNotaProposta3PPositiva

        ' The user name passed to Save comes from the web request when one exists, and otherwise
        ' from the thread's current principal, so the method can run both inside and outside an
        ' ASP.NET request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a web request, the thread principal's identity name is used; its contents
            ' depend on how the running process set its principal.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Overwrites the row identified by varPk_LinhaMatriculaNotaModulo without reading it first.
    ''' All 35 other columns are set from the arguments, so any column the caller wants unchanged
    ''' must be passed its current value. As in Insert, the nullable integer, date and flag columns
    ''' cannot be set back to NULL through this method.
    ''' </summary>
    Public Shared Sub Update(varPk_LinhaMatriculaNotaModulo As Integer, varFk_LinhaMatriculaModulo As Int32, varFk_AvaliacaoQuantitativaQualitativa1Periodo As Int32, varFk_Alinea1Periodo As Int32, varFk_AvaliacaoQuantitativaQualitativa2Periodo As Int32, varFk_Alinea2Periodo As Int32, varFk_AvaliacaoQuantitativaQualitativa3Periodo As Int32, varFk_Alinea3Periodo As Int32, varSintese1Periodo As String, varFk_PropostaAvaliacao1Periodo As Int32, varSintese2Periodo As String, varFk_PropostaAvaliacao2Periodo As Int32, varSintese3Periodo As String, varFk_PropostaAvaliacao3Periodo As Int32, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varNota1P As String, varNota1PDescricao As String, varNota1PPositiva As Boolean, varNota2P As String, varNota2PDescricao As String, varNota2PPositiva As Boolean, varNota3P As String, varNota3PDescricao As String, varNota3PPositiva As Boolean, varNotaProposta1P As String, varNotaProposta1PDescricao As String, varNotaProposta1PPositiva As Boolean, varNotaProposta2P As String, varNotaProposta2PDescricao As String, varNotaProposta2PPositiva As Boolean, varNotaProposta3P As String, varNotaProposta3PDescricao As String, varNotaProposta3PPositiva As Boolean)
        ' The object is built with the new-row constructor, so defaults are applied and the row is
        ' flagged new; both are then overridden by the assignments and by IsNew below.
        Dim item As New LinhaMatriculaNotasModulo()

        ' The key chooses which existing row the save writes to.
        item.Pk_LinhaMatriculaNotaModulo = varPk_LinhaMatriculaNotaModulo

        item.Fk_LinhaMatriculaModulo = varFk_LinhaMatriculaModulo

        item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo

        item.Fk_Alinea1Periodo = varFk_Alinea1Periodo

        item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo

        item.Fk_Alinea2Periodo = varFk_Alinea2Periodo

        item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo

        item.Fk_Alinea3Periodo = varFk_Alinea3Periodo

        item.Sintese1Periodo = varSintese1Periodo

        item.Fk_PropostaAvaliacao1Periodo = varFk_PropostaAvaliacao1Periodo

        item.Sintese2Periodo = varSintese2Periodo

        item.Fk_PropostaAvaliacao2Periodo = varFk_PropostaAvaliacao2Periodo

        item.Sintese3Periodo = varSintese3Periodo

        item.Fk_PropostaAvaliacao3Periodo = varFk_PropostaAvaliacao3Periodo

        ' CreatedOn and CreatedBy are overwritten too, so whatever the caller passes here replaces
        ' the row's original creation values.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Nota1P = varNota1P

        item.Nota1PDescricao = varNota1PDescricao

        item.Nota1PPositiva = varNota1PPositiva

        item.Nota2P = varNota2P

        item.Nota2PDescricao = varNota2PDescricao

        item.Nota2PPositiva = varNota2PPositiva

        item.Nota3P = varNota3P

        item.Nota3PDescricao = varNota3PDescricao

        item.Nota3PPositiva = varNota3PPositiva

        item.NotaProposta1P = varNotaProposta1P

        item.NotaProposta1PDescricao = varNotaProposta1PDescricao

        item.NotaProposta1PPositiva = varNotaProposta1PPositiva

        item.NotaProposta2P = varNotaProposta2P

        item.NotaProposta2PDescricao = varNotaProposta2PDescricao

        item.NotaProposta2PPositiva = varNotaProposta2PPositiva

        item.NotaProposta3P = varNotaProposta3P

        item.NotaProposta3PDescricao = varNotaProposta3PDescricao

        item.NotaProposta3PPositiva = varNotaProposta3PPositiva

        ' Clearing IsNew after the constructor's MarkNew makes Save update the keyed row; without
        ' this line the object would still be treated as new and saved as an insert.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Positional accessors return the schema column at a fixed index that matches the order of the
    ''' Add calls in GetTableSchema; index 0 is PK_LinhaMatriculaNotaModulo. Reading any of them
    ''' builds the schema first if needed, through Schema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LinhaMatriculaNotaModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1, the FK_LinhaMatriculaModulo column, added second in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_LinhaMatriculaModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 2 to 7 follow the per-period integer pairs in the order they were added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_Alinea1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_Alinea2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_Alinea3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Index 8 starts the alternating synthesis and proposal columns, which run to index 13.
    ''' </summary>
    Public Shared ReadOnly Property Sintese1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PropostaAvaliacao1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Sintese2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PropostaAvaliacao2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Sintese3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PropostaAvaliacao3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 14 to 17 are the audit columns; a column added ahead of them would shift each of
    ''' these indexes by one.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 18 to 26 cover the value, description and flag groups of periods 1 to 3, three per
    ''' period.
    ''' </summary>
    Public Shared ReadOnly Property Nota1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Nota1PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property Nota1PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Nota2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Nota2PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Nota2PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property Nota3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property Nota3PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property Nota3PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 27 to 35 cover the proposed-grade groups in the same order of value, description and
    ''' flag.
    ''' </summary>
    Public Shared ReadOnly Property NotaProposta1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta1PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta1PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta2PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta2PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta3PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    ''' <summary>
    ''' Index 35 is the highest valid position, since the schema holds exactly 36 columns.
    ''' </summary>
    Public Shared ReadOnly Property NotaProposta3PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property


#End Region



#Region "Typed Columns"

    ''' <summary>
    ''' Column names as strings, used by every typed property for GetColumnValue and SetColumnValue
    ''' and usable with LoadByParam. The field names follow the property spelling (Pk_, Fk_), while
    ''' the values hold the exact database spelling (PK_, FK_); for example,
    ''' Columns.Fk_Alinea1Periodo holds FK_Alinea1Periodo.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' These names are Shared, so the properties read them without creating an instance of the
        ''' structure. Each value must match the ColumnName given in GetTableSchema exactly.
        ''' </summary>
        Public Shared Pk_LinhaMatriculaNotaModulo As String = "PK_LinhaMatriculaNotaModulo"
        Public Shared Fk_LinhaMatriculaModulo As String = "FK_LinhaMatriculaModulo"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa1Periodo As String = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
        Public Shared Fk_Alinea1Periodo As String = "FK_Alinea1Periodo"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa2Periodo As String = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
        Public Shared Fk_Alinea2Periodo As String = "FK_Alinea2Periodo"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa3Periodo As String = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
        Public Shared Fk_Alinea3Periodo As String = "FK_Alinea3Periodo"
        Public Shared Sintese1Periodo As String = "Sintese1Periodo"
        Public Shared Fk_PropostaAvaliacao1Periodo As String = "FK_PropostaAvaliacao1Periodo"
        Public Shared Sintese2Periodo As String = "Sintese2Periodo"
        Public Shared Fk_PropostaAvaliacao2Periodo As String = "FK_PropostaAvaliacao2Periodo"
        Public Shared Sintese3Periodo As String = "Sintese3Periodo"
        Public Shared Fk_PropostaAvaliacao3Periodo As String = "FK_PropostaAvaliacao3Periodo"
        ''' <summary>
        ''' The audit column names are listed in the same order as their schema indexes, 14 to 17.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' The grade group names run in schema order from Nota1P at index 18 to
        ''' NotaProposta3PPositiva at index 35.
        ''' </summary>
        Public Shared Nota1P As String = "Nota1P"
        Public Shared Nota1PDescricao As String = "Nota1PDescricao"
        Public Shared Nota1PPositiva As String = "Nota1PPositiva"
        Public Shared Nota2P As String = "Nota2P"
        Public Shared Nota2PDescricao As String = "Nota2PDescricao"
        Public Shared Nota2PPositiva As String = "Nota2PPositiva"
        Public Shared Nota3P As String = "Nota3P"
        Public Shared Nota3PDescricao As String = "Nota3PDescricao"
        Public Shared Nota3PPositiva As String = "Nota3PPositiva"
        Public Shared NotaProposta1P As String = "NotaProposta1P"
        Public Shared NotaProposta1PDescricao As String = "NotaProposta1PDescricao"
        Public Shared NotaProposta1PPositiva As String = "NotaProposta1PPositiva"
        Public Shared NotaProposta2P As String = "NotaProposta2P"
        Public Shared NotaProposta2PDescricao As String = "NotaProposta2PDescricao"
        Public Shared NotaProposta2PPositiva As String = "NotaProposta2PPositiva"
        Public Shared NotaProposta3P As String = "NotaProposta3P"
        Public Shared NotaProposta3PDescricao As String = "NotaProposta3PDescricao"
        Public Shared NotaProposta3PPositiva As String = "NotaProposta3PPositiva"
        ''' <summary>
        ''' A VB Structure has to declare at least one instance field, and this is the only one
        ''' here; all the column names above are Shared and are used without an instance.
        ''' </summary>
        Public x As Integer
    End Structure
#End Region

End Class
End Namespace
