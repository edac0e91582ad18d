Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' ActiveRecord class which wraps the M_MatriculaNotasApagadas table.
''' </summary>
<Serializable()> _
Public Class MatriculaNotasApagada
    Inherits ActiveRecord(Of MatriculaNotasApagada)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The table schema must exist before defaults are applied and the record is marked new,
    ''' because both steps work on this table's columns. A record created here is inserted, not
    ''' updated, when saved.
    ''' </summary>
    Public Sub New()
        ' Later constructions find the shared description already built and registered, so after
        ' the first record this call returns without creating another table object or calling
        ' AddSchema again. The cost of building 45 column descriptions is paid once for the type.
        SetSQLProps()
        ' Three of the four constructors apply defaults through this private wrapper. The Boolean
        ' constructor is the one that does not, and chooses between ForceDefaults and nothing at
        ' all.
        InitSetDefaults()
        ' Insert depends on this new state when it calls Save. Update builds its object through
        ' this same constructor and then sets IsNew to False, which turns the same Save into an
        ' update of an existing row.
        MarkNew()
    End Sub


    ''' <summary>
    ''' With False, no defaults are set at all, unlike the parameterless constructor, which always
    ''' applies SetDefaults. With True, ForceDefaults is used instead. In both cases the record is
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' This is the same first step as in every other constructor, so the ...Column accessors
        ' and the Columns names are usable on this record as soon as it exists.
        SetSQLProps()
        ' When useDatabaseDefaults is False nothing inside this If runs. SetDefaults and
        ' ForceDefaults are both skipped, and the record goes straight to MarkNew.
        If useDatabaseDefaults Then
            ' This is the only call to ForceDefaults in the class; every other path that applies
            ' defaults goes through InitSetDefaults and SetDefaults.
            ForceDefaults()
        End If
        ' MarkNew sits outside the If, so New(True) and New(False) both give a record that Save
        ' will insert. Neither form loads a row from the table.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Called by New(), New(keyID) and New(columnName, columnValue). Keeping the call in one place
    ''' means a change to default handling reaches all three constructors at once.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' This is the only call to SetDefaults in this class.
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads by primary key after the schema and defaults are in place. The key should be a value
    ''' of the integer PK_MatriculaNotasApagadas column.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        ' Defaults come before LoadByKey, so any column the load writes ends up holding the loaded
        ' value rather than the default.
        InitSetDefaults()
        ' Unlike New() and New(Boolean), this constructor does not call MarkNew, so the record's
        ' new-or-existing state is left to LoadByKey. keyID is passed through as an Object with no
        ' conversion here.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, not a property name, so pass one of the Columns
    ''' constants; for example, Columns.Fk_Ano is "FK_Ano".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        ' This uses the same defaults-then-load order as the key constructor, so loaded values
        ' take precedence over defaults for the columns the load fills.
        InitSetDefaults()
        ' There is no MarkNew here either, so the state after construction is whatever LoadByParam
        ' leaves. Both arguments are forwarded unchanged.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' This is Shared so both the static Schema property and the constructors can call it. It only
    ''' forwards to GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' GetTableSchema is Private, so the constructors and the Schema getter reach it through
        ' this Protected Shared wrapper. A derived class can call it as well.
        GetTableSchema()
    End Sub

#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' This shadows the base Schema so callers get this table's description. The first access
    ''' builds it if no constructor has run yet, so CreateQuery and the column accessors work
    ''' without an instance.
    ''' </summary>
    Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
        Get
            ' GetTableSchema assigns BaseSchema at the end of its build. While BaseSchema is
            ' Nothing, no description of this table exists yet.
            If BaseSchema Is Nothing Then
                ' Going through SetSQLProps rather than building inline keeps one code path, so
                ' the provider registration at the end of GetTableSchema also happens on this
                ' route.
                SetSQLProps()
            End If
            ' The returned table's Columns collection holds the 45 entries added in
            ' GetTableSchema, indexed 0 to 44, in the order of the Add calls.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds a TableSchema.Table for M_MatriculaNotasApagadas under the
    ''' SubSonicProviderEnsinoBasico provider and fills it with 45 column descriptions. Each
    ''' description sets a name, a DbType, a MaxLength and four flags. The finished table is stored
    ''' in BaseSchema and registered with the same provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Every constructor reaches this method. The guard keeps the table description from being
        ' rebuilt and re-registered each time a new record is created.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("M_MatriculaNotasApagadas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' Columns are added in a fixed order, and the ...Column properties further down read
            ' them back by position: 0 for the key through 44 for NotaProposta3PPositiva.
            ' Inserting, removing or reordering an Add call shifts those positions, and the
            ' accessors then return the wrong column.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' The table is placed in the dbo schema. That and the table name given to the
            ' constructor above are the only table-level settings made in this method.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarMatriculaNotasApagadas As New TableSchema.TableColumn(schema)
            ' The database generates this key because the column is auto-increment. That is why
            ' Insert has no key parameter and Update takes it first.
            colvarMatriculaNotasApagadas.ColumnName = "PK_MatriculaNotasApagadas"
            ' Int32 matches the Integer type of the Pk_MatriculaNotasApagadas property and of
            ' Update's first parameter, varPk_MatriculaNotasApagadas.
            colvarMatriculaNotasApagadas.DataType = DbType.Int32
            ' MaxLength is 0 for every Int32, DateTime and Boolean column in this method. Only the
            ' AnsiString columns carry a length, which is 50, 250, 255 or Integer.MaxValue.
            colvarMatriculaNotasApagadas.MaxLength = 0
            colvarMatriculaNotasApagadas.AutoIncrement = True
            ' This is the only non-nullable column; every other column allows NULL. For that
            ' reason the integer, date and boolean properties each come with a HasValue companion.
            colvarMatriculaNotasApagadas.IsNullable = False
            ' Only this column is flagged as the primary key. It is the single key the keyID
            ' constructor loads by and the one that Update's first argument fills.
            colvarMatriculaNotasApagadas.IsPrimaryKey = True
            ' IsForeignKey is False on all 45 columns, including those whose names begin with FK_
            ' or Fk_, so this description declares no link to any other table.
            colvarMatriculaNotasApagadas.IsForeignKey = False
            ' IsReadOnly is False on every column, the key included, and the key property has a
            ' setter that Update uses.
            colvarMatriculaNotasApagadas.IsReadOnly = False

            ' First Add, at index 0, read back by Pk_MatriculaNotasApagadasColumn.
            schema.Columns.Add(colvarMatriculaNotasApagadas)

            ' Every column block after the key sets IsNullable True and sets AutoIncrement,
            ' IsPrimaryKey, IsForeignKey and IsReadOnly False. The blocks differ only in
            ' ColumnName, DataType and MaxLength.
            Dim colvarFk_AlunoFaltasNotasApagadas As New TableSchema.TableColumn(schema)
            ' This string must equal Columns.Fk_AlunoFaltasNotasApagadas, because the property
            ' getters and setters look the column up by that value. The field name uses Fk_, while
            ' the value uses FK_.
            colvarFk_AlunoFaltasNotasApagadas.ColumnName = "FK_AlunoFaltasNotasApagadas"
            colvarFk_AlunoFaltasNotasApagadas.DataType = DbType.Int32
            colvarFk_AlunoFaltasNotasApagadas.MaxLength = 0
            colvarFk_AlunoFaltasNotasApagadas.AutoIncrement = False
            colvarFk_AlunoFaltasNotasApagadas.IsNullable = True
            colvarFk_AlunoFaltasNotasApagadas.IsPrimaryKey = False
            colvarFk_AlunoFaltasNotasApagadas.IsForeignKey = False
            colvarFk_AlunoFaltasNotasApagadas.IsReadOnly = False

            ' Index 1, read by Fk_AlunoFaltasNotasApagadasColumn.
            schema.Columns.Add(colvarFk_AlunoFaltasNotasApagadas)

            Dim colvarFk_MatrizCurricular As New TableSchema.TableColumn(schema)
            ' This column name is spelled "Fk_" while the other key-like columns use "FK_".
            ' Columns.Fk_MatrizCurricular carries the same string, so the two must be changed
            ' together.
            colvarFk_MatrizCurricular.ColumnName = "Fk_MatrizCurricular"
            colvarFk_MatrizCurricular.DataType = DbType.Int32
            colvarFk_MatrizCurricular.MaxLength = 0
            colvarFk_MatrizCurricular.AutoIncrement = False
            colvarFk_MatrizCurricular.IsNullable = True
            colvarFk_MatrizCurricular.IsPrimaryKey = False
            colvarFk_MatrizCurricular.IsForeignKey = False
            colvarFk_MatrizCurricular.IsReadOnly = False

            ' Index 2, read by Fk_MatrizCurricularColumn.
            schema.Columns.Add(colvarFk_MatrizCurricular)

            Dim colvarNomeTurma As New TableSchema.TableColumn(schema)
            colvarNomeTurma.ColumnName = "NomeTurma"
            ' NomeTurma is the only column with length 255; the other bounded text columns use 50
            ' or 250.
            colvarNomeTurma.DataType = DbType.AnsiString
            colvarNomeTurma.MaxLength = 255
            colvarNomeTurma.AutoIncrement = False
            colvarNomeTurma.IsNullable = True
            colvarNomeTurma.IsPrimaryKey = False
            colvarNomeTurma.IsForeignKey = False
            colvarNomeTurma.IsReadOnly = False

            ' Index 3, read by NomeTurmaColumn. It is the only text column among indexes 0 to 10.
            schema.Columns.Add(colvarNomeTurma)

            Dim colvarFk_Ano As New TableSchema.TableColumn(schema)
            colvarFk_Ano.ColumnName = "FK_Ano"
            colvarFk_Ano.DataType = DbType.Int32
            colvarFk_Ano.MaxLength = 0
            colvarFk_Ano.AutoIncrement = False
            colvarFk_Ano.IsNullable = True
            colvarFk_Ano.IsPrimaryKey = False
            colvarFk_Ano.IsForeignKey = False
            colvarFk_Ano.IsReadOnly = False

            ' Index 4, read by Fk_AnoColumn.
            schema.Columns.Add(colvarFk_Ano)

            ' Indexes 5 to 10 alternate between an AvaliacaoQuantitativaQualitativa column and an
            ' Alinea column for 1Periodo, 2Periodo and 3Periodo, all of them Int32.
            Dim colvarFk_AvaliacaoQuantitativaQualitativa1Periodo As New TableSchema.TableColumn(schema)
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.DataType = DbType.Int32
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.MaxLength = 0
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.AutoIncrement = False
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsNullable = True
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsPrimaryKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsForeignKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa1Periodo.IsReadOnly = False

            ' Index 5, read by Fk_AvaliacaoQuantitativaQualitativa1PeriodoColumn.
            schema.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa1Periodo)

            Dim colvarFk_Alinea1Periodo As New TableSchema.TableColumn(schema)
            colvarFk_Alinea1Periodo.ColumnName = "FK_Alinea1Periodo"
            colvarFk_Alinea1Periodo.DataType = DbType.Int32
            colvarFk_Alinea1Periodo.MaxLength = 0
            colvarFk_Alinea1Periodo.AutoIncrement = False
            colvarFk_Alinea1Periodo.IsNullable = True
            colvarFk_Alinea1Periodo.IsPrimaryKey = False
            colvarFk_Alinea1Periodo.IsForeignKey = False
            colvarFk_Alinea1Periodo.IsReadOnly = False

            ' Index 6, read by Fk_Alinea1PeriodoColumn.
            schema.Columns.Add(colvarFk_Alinea1Periodo)

            Dim colvarFk_AvaliacaoQuantitativaQualitativa2Periodo As New TableSchema.TableColumn(schema)
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.DataType = DbType.Int32
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.MaxLength = 0
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.AutoIncrement = False
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsNullable = True
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsPrimaryKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsForeignKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa2Periodo.IsReadOnly = False

            ' Index 7, the 2Periodo counterpart of index 5.
            schema.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa2Periodo)

            Dim colvarFk_Alinea2Periodo As New TableSchema.TableColumn(schema)
            colvarFk_Alinea2Periodo.ColumnName = "FK_Alinea2Periodo"
            colvarFk_Alinea2Periodo.DataType = DbType.Int32
            colvarFk_Alinea2Periodo.MaxLength = 0
            colvarFk_Alinea2Periodo.AutoIncrement = False
            colvarFk_Alinea2Periodo.IsNullable = True
            colvarFk_Alinea2Periodo.IsPrimaryKey = False
            colvarFk_Alinea2Periodo.IsForeignKey = False
            colvarFk_Alinea2Periodo.IsReadOnly = False

            ' Index 8, the 2Periodo counterpart of index 6.
            schema.Columns.Add(colvarFk_Alinea2Periodo)

            Dim colvarFk_AvaliacaoQuantitativaQualitativa3Periodo As New TableSchema.TableColumn(schema)
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.ColumnName = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.DataType = DbType.Int32
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.MaxLength = 0
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.AutoIncrement = False
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsNullable = True
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsPrimaryKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsForeignKey = False
            colvarFk_AvaliacaoQuantitativaQualitativa3Periodo.IsReadOnly = False

            ' Index 9, the 3Periodo counterpart of index 5.
            schema.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa3Periodo)

            Dim colvarFk_Alinea3Periodo As New TableSchema.TableColumn(schema)
            colvarFk_Alinea3Periodo.ColumnName = "FK_Alinea3Periodo"
            colvarFk_Alinea3Periodo.DataType = DbType.Int32
            colvarFk_Alinea3Periodo.MaxLength = 0
            colvarFk_Alinea3Periodo.AutoIncrement = False
            colvarFk_Alinea3Periodo.IsNullable = True
            colvarFk_Alinea3Periodo.IsPrimaryKey = False
            colvarFk_Alinea3Periodo.IsForeignKey = False
            colvarFk_Alinea3Periodo.IsReadOnly = False

            ' Index 10, the last of ten Int32 columns among indexes 0 to 10. The first date column
            ' follows.
            schema.Columns.Add(colvarFk_Alinea3Periodo)

            Dim colvarCreatedOnLMNota As New TableSchema.TableColumn(schema)
            colvarCreatedOnLMNota.ColumnName = "CreatedOnLMNota"
            ' DateTime is used for exactly four columns: CreatedOnLMNota, ModifiedOnLMNota,
            ' CreatedOn and ModifiedOn, at indexes 11, 13, 21 and 23. Their properties all fall
            ' back to 1900-01-01 when the column is NULL.
            colvarCreatedOnLMNota.DataType = DbType.DateTime
            colvarCreatedOnLMNota.MaxLength = 0
            colvarCreatedOnLMNota.AutoIncrement = False
            colvarCreatedOnLMNota.IsNullable = True
            colvarCreatedOnLMNota.IsPrimaryKey = False
            colvarCreatedOnLMNota.IsForeignKey = False
            colvarCreatedOnLMNota.IsReadOnly = False

            ' Index 11, read by CreatedOnLMNotaColumn.
            schema.Columns.Add(colvarCreatedOnLMNota)

            Dim colvarCreatedByLMNota As New TableSchema.TableColumn(schema)
            colvarCreatedByLMNota.ColumnName = "CreatedByLMNota"
            colvarCreatedByLMNota.DataType = DbType.AnsiString
            ' The limit is 50 characters, the same as for ModifiedByLMNota, CreatedBy and
            ' ModifiedBy.
            colvarCreatedByLMNota.MaxLength = 50
            colvarCreatedByLMNota.AutoIncrement = False
            colvarCreatedByLMNota.IsNullable = True
            colvarCreatedByLMNota.IsPrimaryKey = False
            colvarCreatedByLMNota.IsForeignKey = False
            colvarCreatedByLMNota.IsReadOnly = False

            ' Index 12.
            schema.Columns.Add(colvarCreatedByLMNota)

            Dim colvarModifiedOnLMNota As New TableSchema.TableColumn(schema)
            colvarModifiedOnLMNota.ColumnName = "ModifiedOnLMNota"
            colvarModifiedOnLMNota.DataType = DbType.DateTime
            colvarModifiedOnLMNota.MaxLength = 0
            colvarModifiedOnLMNota.AutoIncrement = False
            colvarModifiedOnLMNota.IsNullable = True
            colvarModifiedOnLMNota.IsPrimaryKey = False
            colvarModifiedOnLMNota.IsForeignKey = False
            colvarModifiedOnLMNota.IsReadOnly = False

            ' Index 13, the second DateTime column.
            schema.Columns.Add(colvarModifiedOnLMNota)

            Dim colvarModifiedByLMNota As New TableSchema.TableColumn(schema)
            colvarModifiedByLMNota.ColumnName = "ModifiedByLMNota"
            colvarModifiedByLMNota.DataType = DbType.AnsiString
            colvarModifiedByLMNota.MaxLength = 50
            colvarModifiedByLMNota.AutoIncrement = False
            colvarModifiedByLMNota.IsNullable = True
            colvarModifiedByLMNota.IsPrimaryKey = False
            colvarModifiedByLMNota.IsForeignKey = False
            colvarModifiedByLMNota.IsReadOnly = False

            ' Index 14.
            schema.Columns.Add(colvarModifiedByLMNota)

            Dim colvarSintese1Periodo As New TableSchema.TableColumn(schema)
            colvarSintese1Periodo.ColumnName = "Sintese1Periodo"
            colvarSintese1Periodo.DataType = DbType.AnsiString
            ' The schema records Integer.MaxValue as this column's length, so unlike the 50- and
            ' 250-character text columns it has no finite limit here. The same holds for
            ' Sintese2Periodo and Sintese3Periodo.
            colvarSintese1Periodo.MaxLength = Integer.MaxValue
            colvarSintese1Periodo.AutoIncrement = False
            colvarSintese1Periodo.IsNullable = True
            colvarSintese1Periodo.IsPrimaryKey = False
            colvarSintese1Periodo.IsForeignKey = False
            colvarSintese1Periodo.IsReadOnly = False

            ' Index 15. The three Sintese columns sit at 15, 17 and 19, and each is followed by
            ' its PropostaAvaliacao Int32 column at 16, 18 and 20.
            schema.Columns.Add(colvarSintese1Periodo)

            Dim colvarFk_PropostaAvaliacao1Periodo As New TableSchema.TableColumn(schema)
            colvarFk_PropostaAvaliacao1Periodo.ColumnName = "FK_PropostaAvaliacao1Periodo"
            colvarFk_PropostaAvaliacao1Periodo.DataType = DbType.Int32
            colvarFk_PropostaAvaliacao1Periodo.MaxLength = 0
            colvarFk_PropostaAvaliacao1Periodo.AutoIncrement = False
            colvarFk_PropostaAvaliacao1Periodo.IsNullable = True
            colvarFk_PropostaAvaliacao1Periodo.IsPrimaryKey = False
            colvarFk_PropostaAvaliacao1Periodo.IsForeignKey = False
            colvarFk_PropostaAvaliacao1Periodo.IsReadOnly = False

            ' Index 16, read by Fk_PropostaAvaliacao1PeriodoColumn.
            schema.Columns.Add(colvarFk_PropostaAvaliacao1Periodo)

            Dim colvarSintese2Periodo As New TableSchema.TableColumn(schema)
            colvarSintese2Periodo.ColumnName = "Sintese2Periodo"
            colvarSintese2Periodo.DataType = DbType.AnsiString
            colvarSintese2Periodo.MaxLength = Integer.MaxValue
            colvarSintese2Periodo.AutoIncrement = False
            colvarSintese2Periodo.IsNullable = True
            colvarSintese2Periodo.IsPrimaryKey = False
            colvarSintese2Periodo.IsForeignKey = False
            colvarSintese2Periodo.IsReadOnly = False

            ' Index 17.
            schema.Columns.Add(colvarSintese2Periodo)

            Dim colvarFk_PropostaAvaliacao2Periodo As New TableSchema.TableColumn(schema)
            colvarFk_PropostaAvaliacao2Periodo.ColumnName = "FK_PropostaAvaliacao2Periodo"
            colvarFk_PropostaAvaliacao2Periodo.DataType = DbType.Int32
            colvarFk_PropostaAvaliacao2Periodo.MaxLength = 0
            colvarFk_PropostaAvaliacao2Periodo.AutoIncrement = False
            colvarFk_PropostaAvaliacao2Periodo.IsNullable = True
            colvarFk_PropostaAvaliacao2Periodo.IsPrimaryKey = False
            colvarFk_PropostaAvaliacao2Periodo.IsForeignKey = False
            colvarFk_PropostaAvaliacao2Periodo.IsReadOnly = False

            ' Index 18.
            schema.Columns.Add(colvarFk_PropostaAvaliacao2Periodo)

            Dim colvarSintese3Periodo As New TableSchema.TableColumn(schema)
            colvarSintese3Periodo.ColumnName = "Sintese3Periodo"
            colvarSintese3Periodo.DataType = DbType.AnsiString
            colvarSintese3Periodo.MaxLength = Integer.MaxValue
            colvarSintese3Periodo.AutoIncrement = False
            colvarSintese3Periodo.IsNullable = True
            colvarSintese3Periodo.IsPrimaryKey = False
            colvarSintese3Periodo.IsForeignKey = False
            colvarSintese3Periodo.IsReadOnly = False

            ' Index 19, the last Sintese column.
            schema.Columns.Add(colvarSintese3Periodo)

            Dim colvarFk_PropostaAvaliacao3Periodo As New TableSchema.TableColumn(schema)
            colvarFk_PropostaAvaliacao3Periodo.ColumnName = "FK_PropostaAvaliacao3Periodo"
            colvarFk_PropostaAvaliacao3Periodo.DataType = DbType.Int32
            colvarFk_PropostaAvaliacao3Periodo.MaxLength = 0
            colvarFk_PropostaAvaliacao3Periodo.AutoIncrement = False
            colvarFk_PropostaAvaliacao3Periodo.IsNullable = True
            colvarFk_PropostaAvaliacao3Periodo.IsPrimaryKey = False
            colvarFk_PropostaAvaliacao3Periodo.IsForeignKey = False
            colvarFk_PropostaAvaliacao3Periodo.IsReadOnly = False

            ' Index 20, the last Int32 column. No Integer property maps to a position after this
            ' one.
            schema.Columns.Add(colvarFk_PropostaAvaliacao3Periodo)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            ' Index 21, read by CreatedOnColumn.
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            ' Index 22.
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            ' Index 23, the last of the four DateTime columns.
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            ' Index 24.
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarHoraInicio As New TableSchema.TableColumn(schema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            ' HoraInicio and HoraTermo are stored as AnsiString of length 50 rather than DateTime.
            ' Their properties are plain strings with no 1900-01-01 fallback and no HasValue
            ' companion.
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False

            ' Index 25.
            schema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraTermo As New TableSchema.TableColumn(schema)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False

            ' Index 26.
            schema.Columns.Add(colvarHoraTermo)

            Dim colvarNota1P As New TableSchema.TableColumn(schema)
            colvarNota1P.ColumnName = "Nota1P"
            ' From index 27 the columns come in groups of three: text of length 50, a Descricao of
            ' length 250, and a Positiva Boolean. Six groups follow, Nota1P through Nota3P and
            ' then NotaProposta1P through NotaProposta3P, ending at index 44.
            colvarNota1P.DataType = DbType.AnsiString
            colvarNota1P.MaxLength = 50
            colvarNota1P.AutoIncrement = False
            colvarNota1P.IsNullable = True
            colvarNota1P.IsPrimaryKey = False
            colvarNota1P.IsForeignKey = False
            colvarNota1P.IsReadOnly = False

            ' Index 27, the start of the Nota1P group.
            schema.Columns.Add(colvarNota1P)

            Dim colvarNota1PDescricao As New TableSchema.TableColumn(schema)
            colvarNota1PDescricao.ColumnName = "Nota1PDescricao"
            colvarNota1PDescricao.DataType = DbType.AnsiString
            ' The limit of 250 characters applies to all six Descricao columns, while the grade
            ' value in the same group is limited to 50.
            colvarNota1PDescricao.MaxLength = 250
            colvarNota1PDescricao.AutoIncrement = False
            colvarNota1PDescricao.IsNullable = True
            colvarNota1PDescricao.IsPrimaryKey = False
            colvarNota1PDescricao.IsForeignKey = False
            colvarNota1PDescricao.IsReadOnly = False

            ' Index 28.
            schema.Columns.Add(colvarNota1PDescricao)

            Dim colvarNota1PPositiva As New TableSchema.TableColumn(schema)
            colvarNota1PPositiva.ColumnName = "Nota1PPositiva"
            ' DbType.Boolean appears only in the six Positiva columns, at indexes 29, 32, 35, 38,
            ' 41 and 44.
            colvarNota1PPositiva.DataType = DbType.Boolean
            colvarNota1PPositiva.MaxLength = 0
            colvarNota1PPositiva.AutoIncrement = False
            colvarNota1PPositiva.IsNullable = True
            colvarNota1PPositiva.IsPrimaryKey = False
            colvarNota1PPositiva.IsForeignKey = False
            colvarNota1PPositiva.IsReadOnly = False

            ' Index 29, the first Boolean column.
            schema.Columns.Add(colvarNota1PPositiva)

            Dim colvarNota2P As New TableSchema.TableColumn(schema)
            colvarNota2P.ColumnName = "Nota2P"
            colvarNota2P.DataType = DbType.AnsiString
            colvarNota2P.MaxLength = 50
            colvarNota2P.AutoIncrement = False
            colvarNota2P.IsNullable = True
            colvarNota2P.IsPrimaryKey = False
            colvarNota2P.IsForeignKey = False
            colvarNota2P.IsReadOnly = False

            ' Index 30, the start of the Nota2P group.
            schema.Columns.Add(colvarNota2P)

            Dim colvarNota2PDescricao As New TableSchema.TableColumn(schema)
            colvarNota2PDescricao.ColumnName = "Nota2PDescricao"
            colvarNota2PDescricao.DataType = DbType.AnsiString
            colvarNota2PDescricao.MaxLength = 250
            colvarNota2PDescricao.AutoIncrement = False
            colvarNota2PDescricao.IsNullable = True
            colvarNota2PDescricao.IsPrimaryKey = False
            colvarNota2PDescricao.IsForeignKey = False
            colvarNota2PDescricao.IsReadOnly = False

            ' Index 31.
            schema.Columns.Add(colvarNota2PDescricao)

            Dim colvarNota2PPositiva As New TableSchema.TableColumn(schema)
            colvarNota2PPositiva.ColumnName = "Nota2PPositiva"
            colvarNota2PPositiva.DataType = DbType.Boolean
            colvarNota2PPositiva.MaxLength = 0
            colvarNota2PPositiva.AutoIncrement = False
            colvarNota2PPositiva.IsNullable = True
            colvarNota2PPositiva.IsPrimaryKey = False
            colvarNota2PPositiva.IsForeignKey = False
            colvarNota2PPositiva.IsReadOnly = False

            ' Index 32.
            schema.Columns.Add(colvarNota2PPositiva)

            Dim colvarNota3P As New TableSchema.TableColumn(schema)
            colvarNota3P.ColumnName = "Nota3P"
            colvarNota3P.DataType = DbType.AnsiString
            colvarNota3P.MaxLength = 50
            colvarNota3P.AutoIncrement = False
            colvarNota3P.IsNullable = True
            colvarNota3P.IsPrimaryKey = False
            colvarNota3P.IsForeignKey = False
            colvarNota3P.IsReadOnly = False

            ' Index 33, the start of the Nota3P group.
            schema.Columns.Add(colvarNota3P)

            Dim colvarNota3PDescricao As New TableSchema.TableColumn(schema)
            colvarNota3PDescricao.ColumnName = "Nota3PDescricao"
            colvarNota3PDescricao.DataType = DbType.AnsiString
            colvarNota3PDescricao.MaxLength = 250
            colvarNota3PDescricao.AutoIncrement = False
            colvarNota3PDescricao.IsNullable = True
            colvarNota3PDescricao.IsPrimaryKey = False
            colvarNota3PDescricao.IsForeignKey = False
            colvarNota3PDescricao.IsReadOnly = False

            ' Index 34.
            schema.Columns.Add(colvarNota3PDescricao)

            Dim colvarNota3PPositiva As New TableSchema.TableColumn(schema)
            colvarNota3PPositiva.ColumnName = "Nota3PPositiva"
            colvarNota3PPositiva.DataType = DbType.Boolean
            colvarNota3PPositiva.MaxLength = 0
            colvarNota3PPositiva.AutoIncrement = False
            colvarNota3PPositiva.IsNullable = True
            colvarNota3PPositiva.IsPrimaryKey = False
            colvarNota3PPositiva.IsForeignKey = False
            colvarNota3PPositiva.IsReadOnly = False

            ' Index 35, the end of the Nota groups. The NotaProposta groups that follow use the
            ' same three-column layout.
            schema.Columns.Add(colvarNota3PPositiva)

            Dim colvarNotaProposta1P As New TableSchema.TableColumn(schema)
            colvarNotaProposta1P.ColumnName = "NotaProposta1P"
            colvarNotaProposta1P.DataType = DbType.AnsiString
            colvarNotaProposta1P.MaxLength = 50
            colvarNotaProposta1P.AutoIncrement = False
            colvarNotaProposta1P.IsNullable = True
            colvarNotaProposta1P.IsPrimaryKey = False
            colvarNotaProposta1P.IsForeignKey = False
            colvarNotaProposta1P.IsReadOnly = False

            ' Index 36, the start of the NotaProposta1P group.
            schema.Columns.Add(colvarNotaProposta1P)

            Dim colvarNotaProposta1PDescricao As New TableSchema.TableColumn(schema)
            colvarNotaProposta1PDescricao.ColumnName = "NotaProposta1PDescricao"
            colvarNotaProposta1PDescricao.DataType = DbType.AnsiString
            colvarNotaProposta1PDescricao.MaxLength = 250
            colvarNotaProposta1PDescricao.AutoIncrement = False
            colvarNotaProposta1PDescricao.IsNullable = True
            colvarNotaProposta1PDescricao.IsPrimaryKey = False
            colvarNotaProposta1PDescricao.IsForeignKey = False
            colvarNotaProposta1PDescricao.IsReadOnly = False

            ' Index 37.
            schema.Columns.Add(colvarNotaProposta1PDescricao)

            Dim colvarNotaProposta1PPositiva As New TableSchema.TableColumn(schema)
            colvarNotaProposta1PPositiva.ColumnName = "NotaProposta1PPositiva"
            colvarNotaProposta1PPositiva.DataType = DbType.Boolean
            colvarNotaProposta1PPositiva.MaxLength = 0
            colvarNotaProposta1PPositiva.AutoIncrement = False
            colvarNotaProposta1PPositiva.IsNullable = True
            colvarNotaProposta1PPositiva.IsPrimaryKey = False
            colvarNotaProposta1PPositiva.IsForeignKey = False
            colvarNotaProposta1PPositiva.IsReadOnly = False

            ' Index 38.
            schema.Columns.Add(colvarNotaProposta1PPositiva)

            Dim colvarNotaProposta2P As New TableSchema.TableColumn(schema)
            colvarNotaProposta2P.ColumnName = "NotaProposta2P"
            colvarNotaProposta2P.DataType = DbType.AnsiString
            colvarNotaProposta2P.MaxLength = 50
            colvarNotaProposta2P.AutoIncrement = False
            colvarNotaProposta2P.IsNullable = True
            colvarNotaProposta2P.IsPrimaryKey = False
            colvarNotaProposta2P.IsForeignKey = False
            colvarNotaProposta2P.IsReadOnly = False

            ' Index 39, the start of the NotaProposta2P group.
            schema.Columns.Add(colvarNotaProposta2P)

            Dim colvarNotaProposta2PDescricao As New TableSchema.TableColumn(schema)
            colvarNotaProposta2PDescricao.ColumnName = "NotaProposta2PDescricao"
            colvarNotaProposta2PDescricao.DataType = DbType.AnsiString
            colvarNotaProposta2PDescricao.MaxLength = 250
            colvarNotaProposta2PDescricao.AutoIncrement = False
            colvarNotaProposta2PDescricao.IsNullable = True
            colvarNotaProposta2PDescricao.IsPrimaryKey = False
            colvarNotaProposta2PDescricao.IsForeignKey = False
            colvarNotaProposta2PDescricao.IsReadOnly = False

            ' Index 40.
            schema.Columns.Add(colvarNotaProposta2PDescricao)

            Dim colvarNotaProposta2PPositiva As New TableSchema.TableColumn(schema)
            colvarNotaProposta2PPositiva.ColumnName = "NotaProposta2PPositiva"
            colvarNotaProposta2PPositiva.DataType = DbType.Boolean
            colvarNotaProposta2PPositiva.MaxLength = 0
            colvarNotaProposta2PPositiva.AutoIncrement = False
            colvarNotaProposta2PPositiva.IsNullable = True
            colvarNotaProposta2PPositiva.IsPrimaryKey = False
            colvarNotaProposta2PPositiva.IsForeignKey = False
            colvarNotaProposta2PPositiva.IsReadOnly = False

            ' Index 41.
            schema.Columns.Add(colvarNotaProposta2PPositiva)

            Dim colvarNotaProposta3P As New TableSchema.TableColumn(schema)
            colvarNotaProposta3P.ColumnName = "NotaProposta3P"
            colvarNotaProposta3P.DataType = DbType.AnsiString
            colvarNotaProposta3P.MaxLength = 50
            colvarNotaProposta3P.AutoIncrement = False
            colvarNotaProposta3P.IsNullable = True
            colvarNotaProposta3P.IsPrimaryKey = False
            colvarNotaProposta3P.IsForeignKey = False
            colvarNotaProposta3P.IsReadOnly = False

            ' Index 42, the start of the NotaProposta3P group.
            schema.Columns.Add(colvarNotaProposta3P)

            Dim colvarNotaProposta3PDescricao As New TableSchema.TableColumn(schema)
            colvarNotaProposta3PDescricao.ColumnName = "NotaProposta3PDescricao"
            colvarNotaProposta3PDescricao.DataType = DbType.AnsiString
            colvarNotaProposta3PDescricao.MaxLength = 250
            colvarNotaProposta3PDescricao.AutoIncrement = False
            colvarNotaProposta3PDescricao.IsNullable = True
            colvarNotaProposta3PDescricao.IsPrimaryKey = False
            colvarNotaProposta3PDescricao.IsForeignKey = False
            colvarNotaProposta3PDescricao.IsReadOnly = False

            ' Index 43.
            schema.Columns.Add(colvarNotaProposta3PDescricao)

            Dim colvarNotaProposta3PPositiva As New TableSchema.TableColumn(schema)
            colvarNotaProposta3PPositiva.ColumnName = "NotaProposta3PPositiva"
            colvarNotaProposta3PPositiva.DataType = DbType.Boolean
            colvarNotaProposta3PPositiva.MaxLength = 0
            colvarNotaProposta3PPositiva.AutoIncrement = False
            colvarNotaProposta3PPositiva.IsNullable = True
            colvarNotaProposta3PPositiva.IsPrimaryKey = False
            colvarNotaProposta3PPositiva.IsForeignKey = False
            colvarNotaProposta3PPositiva.IsReadOnly = False

            ' Index 44, the final Add. The collection holds 45 columns once this line runs.
            schema.Columns.Add(colvarNotaProposta3PPositiva)

            ' The finished table description is stored as the shared schema and then registered
            ' with the provider under the table's name. The provider name used for registration
            ' must be the same one the table was created with above.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaNotasApagadas", schema)
        End If
    End Sub

    ''' <summary>
    ''' This goes through Schema, so calling it before any record exists still builds and registers
    ''' the table description first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call creates a separate Query object, but all of them wrap the same shared table
        ' description that Schema returns.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The XML name "Pk_..." differs in casing from the database column "PK_...". The database
    ''' assigns this value, so Insert never sets it, and Update relies on it to pick the row.
    ''' </summary>
    <XmlAttribute("Pk_MatriculaNotasApagadas")> _
    Public Property Pk_MatriculaNotasApagadas() As Integer
        Get
            ' Unlike the other Integer properties, this reads the column as a plain Integer with
            ' no NULL fallback and has no HasValue companion, because the key column is the one
            ' declared non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaNotasApagadas)
        End Get
        Set(ByVal value As Integer)
            ' Update assigns this on a freshly built object so that Save targets an existing row.
            ' Insert never calls this setter.
            SetColumnValue(Columns.Pk_MatriculaNotasApagadas, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL in the column reads as 0, so the getter cannot tell an empty value from a stored
    ''' zero. Example: NULL gives 0 here and False from Fk_AlunoFaltasNotasApagadasHasValue, while a
    ''' stored 0 gives 0 here and True there.
    ''' </summary>
    <XmlAttribute("Fk_AlunoFaltasNotasApagadas")> _
    Public Property Fk_AlunoFaltasNotasApagadas() As Integer
        Get
            ' Reading the column as Integer? keeps NULL apart from 0 at this step; the difference
            ' is lost only in the next line.
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AlunoFaltasNotasApagadas)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it always stores a value. For this column, NULL
            ' can be written only by setting Fk_AlunoFaltasNotasApagadasHasValue to False.
            SetColumnValue(Columns.Fk_AlunoFaltasNotasApagadas, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML, so serialized output carries only the getter value. A
    ''' NULL column is written as 0 and deserializes back as a stored 0, not NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlunoFaltasNotasApagadasHasValue() As Boolean
        Get
            ' The column is read as Integer?, so this is False only for NULL; a stored 0 counts as
            ' a value.
            If GetColumnValue(Of Integer?)(Columns.Fk_AlunoFaltasNotasApagadas).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True writes the placeholder 0 only when the
            ' column is currently NULL; an existing value such as 12 is left as it is.
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_AlunoFaltasNotasApagadas)
            If Not value Then
                SetColumnValue(Columns.Fk_AlunoFaltasNotasApagadas, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_AlunoFaltasNotasApagadas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like the other nullable integer columns, NULL reads as 0. The database name keeps the
    ''' lowercase "Fk_" spelling, and Columns.Fk_MatrizCurricular copies it exactly.
    ''' </summary>
    <XmlAttribute("Fk_MatrizCurricular")> _
    Public Property Fk_MatrizCurricular() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            ' Worked case: setting 0 stores 0, after which Fk_MatrizCurricularHasValue reads True,
            ' even though the getter returns the same 0 it showed for NULL.
            SetColumnValue(Columns.Fk_MatrizCurricular, value)
        End Set
    End Property

    ''' <summary>
    ''' This follows the same rules as Fk_AlunoFaltasNotasApagadasHasValue. The getter reports NULL
    ''' versus a stored value, setting False writes NULL, and setting True writes 0 only when the
    ''' column is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MatrizCurricularHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The local named hasValue holds the column value itself, an Integer?, not a Boolean.
            ' The ElseIf below reads its HasValue property.
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular)
            If Not value Then
                SetColumnValue(Columns.Fk_MatrizCurricular, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' The ElseIf is reached only when value is True, so its test comes down to whether
                ' the column is currently NULL.
                SetColumnValue(Columns.Fk_MatrizCurricular, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text properties have no HasValue companion. The getter returns whatever GetColumnValue(Of
    ''' String) yields, and assigning Nothing passes Nothing to SetColumnValue, the same call the
    ''' HasValue setters use to write NULL.
    ''' </summary>
    <XmlAttribute("NomeTurma")> _
    Public Property NomeTurma() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeTurma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeTurma, value)
        End Set
    End Property

    ''' <summary>
    ''' Worked case: with FK_Ano NULL, Fk_Ano reads 0 and Fk_AnoHasValue reads False. After Fk_Ano =
    ''' 7, they read 7 and True.
    ''' </summary>
    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property

    ''' <summary>
    ''' Continuing that case: setting Fk_AnoHasValue to True leaves the 7 in place. Setting it to
    ''' False then writes NULL, and Fk_Ano reads 0 again.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Ano).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each of the three terms has its own assessment, paragraph and proposal columns, numbered 1
    ''' to 3 in the names. All of them follow the same rule: NULL reads as 0, and HasValue tells the
    ''' two apart.
    ''' </summary>
    <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa1Periodo")> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa1Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is stored as passed; this setter does not check the value, so 0 and
            ' negative numbers are written unchanged.
            SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' This uses the same NULL-versus-stored rules as the other Integer HasValue properties,
    ''' applied to the column at index 5.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa1PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa1Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' As with Fk_AvaliacaoQuantitativaQualitativa1Periodo, the column is looked up by the FK_
    ''' spelling held in Columns.Fk_Alinea1Periodo, not by this property's own Fk_ name.
    ''' </summary>
    <XmlAttribute("Fk_Alinea1Periodo")> _
    Public Property Fk_Alinea1Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Alinea1Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Alinea1Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_Alinea1PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Alinea1Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_Alinea1Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_Alinea1Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Alinea1Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The 2Periodo pair repeats the 1Periodo pair exactly: an Integer getter that gives 0 for
    ''' NULL, and a HasValue flag that writes NULL or 0.
    ''' </summary>
    <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa2Periodo")> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa2Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa2PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa2Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index 8 in the schema. The getter and both setters follow the same rules as
    ''' Fk_Alinea1Periodo.
    ''' </summary>
    <XmlAttribute("Fk_Alinea2Periodo")> _
    Public Property Fk_Alinea2Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Alinea2Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Alinea2Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_Alinea2PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Alinea2Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_Alinea2Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_Alinea2Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Alinea2Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The 3Periodo pair completes the block at indexes 9 and 10 and follows the same rules as the
    ''' two earlier pairs.
    ''' </summary>
    <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa3Periodo")> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa3Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AvaliacaoQuantitativaQualitativa3PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa3Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the last Integer property of the block read through the FK_ spelling in Columns.
    ''' </summary>
    <XmlAttribute("Fk_Alinea3Periodo")> _
    Public Property Fk_Alinea3Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Alinea3Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Alinea3Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_Alinea3PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Alinea3Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_Alinea3Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_Alinea3Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Alinea3Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL date reads as 1 January 1900, not 0001-01-01. Use CreatedOnLMNotaHasValue to tell a
    ''' real stored 1900-01-01 from NULL.
    ''' </summary>
    <XmlAttribute("CreatedOnLMNota")> _
    Public Property CreatedOnLMNota() As Date
        Get
            Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOnLMNota)
            Return (If(varResult, New DateTime(1900, 1, 1)))
        End Get
        Set(ByVal value As Date)
            ' Any Date is stored as given. Writing 1900-01-01 here makes the column non-NULL, yet
            ' the getter showed the same date while it was NULL, so only CreatedOnLMNotaHasValue
            ' reveals the change.
            SetColumnValue(Columns.CreatedOnLMNota, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnLMNotaHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOnLMNota).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Turning the flag on for a NULL column stores 1900-01-01, the same date the getter
            ' already reports for NULL. The column changes from empty to a stored date while the
            ' getter output stays the same.
            Dim hasValue = GetColumnValue(Of DateTime?)(Columns.CreatedOnLMNota)
            If Not value Then
                SetColumnValue(Columns.CreatedOnLMNota, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.CreatedOnLMNota, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The string is stored as given, Nothing included. The schema records a length of 50, but
    ''' nothing in this class trims or checks the string before Save.
    ''' </summary>
    <XmlAttribute("CreatedByLMNota")> _
    Public Property CreatedByLMNota() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedByLMNota)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedByLMNota, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the same way as CreatedOnLMNota, including the 1900-01-01 fallback, and its
    ''' HasValue pair follows.
    ''' </summary>
    <XmlAttribute("ModifiedOnLMNota")> _
    Public Property ModifiedOnLMNota() As Date
        Get
            Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOnLMNota)
            Return (If(varResult, New DateTime(1900, 1, 1)))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOnLMNota, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnLMNotaHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOnLMNota).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Worked case: with the column NULL, setting ModifiedOnLMNotaHasValue to True stores
            ' 1900-01-01. Setting it True again leaves that date, and setting it False returns the
            ' column to NULL.
            Dim hasValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOnLMNota)
            If Not value Then
                SetColumnValue(Columns.ModifiedOnLMNota, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.ModifiedOnLMNota, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedByLMNota")> _
    Public Property ModifiedByLMNota() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedByLMNota)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedByLMNota, value)
        End Set
    End Property

    ''' <summary>
    ''' Sintese1Periodo sits next to Fk_PropostaAvaliacao1Periodo at index 16, but they are separate
    ''' columns and neither property reads the other.
    ''' </summary>
    <XmlAttribute("Sintese1Periodo")> _
    Public Property Sintese1Periodo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sintese1Periodo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sintese1Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Worked case: Insert passes an Integer here, so a caller that sends 0 stores 0, and
    ''' Fk_PropostaAvaliacao1PeriodoHasValue reads True on the saved row.
    ''' </summary>
    <XmlAttribute("Fk_PropostaAvaliacao1Periodo")> _
    Public Property Fk_PropostaAvaliacao1Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao1Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PropostaAvaliacao1PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao1Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The setter works three ways, like the other Integer flags. False writes NULL, True
            ' over NULL writes 0, and True over an existing value changes nothing.
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao1Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao1Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the second of the three Sintese strings and is stored as given, with no fallback
    ''' applied by the getter.
    ''' </summary>
    <XmlAttribute("Sintese2Periodo")> _
    Public Property Sintese2Periodo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sintese2Periodo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sintese2Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' This is the same Integer-with-0-fallback property as the 1Periodo version, keyed by
    ''' Columns.Fk_PropostaAvaliacao2Periodo.
    ''' </summary>
    <XmlAttribute("Fk_PropostaAvaliacao2Periodo")> _
    Public Property Fk_PropostaAvaliacao2Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao2Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PropostaAvaliacao2PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao2Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao2Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao2Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the last Sintese string, at index 19.
    ''' </summary>
    <XmlAttribute("Sintese3Periodo")> _
    Public Property Sintese3Periodo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sintese3Periodo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sintese3Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' This is the last Integer property in the class; no Integer column follows index 20.
    ''' </summary>
    <XmlAttribute("Fk_PropostaAvaliacao3Periodo")> _
    Public Property Fk_PropostaAvaliacao3Periodo() As Integer
        Get
            Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao3Periodo)
            Return (If(varResult, 0))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PropostaAvaliacao3PeriodoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao3Periodo).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Integer?)(Columns.Fk_PropostaAvaliacao3Periodo)
            If Not value Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_PropostaAvaliacao3Periodo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Insert and Update always assign this from their Date argument, so a row written through them
    ''' never has NULL here.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            Return (If(varResult, New DateTime(1900, 1, 1)))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The schema limits this column to 50 characters. Insert and Update copy it from their
    ''' arguments like any other column.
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

    ''' <summary>
    ''' ModifiedOn works exactly like CreatedOn: a Date that reads 1900-01-01 for NULL, and a
    ''' HasValue flag that stores 1900-01-01 when turned on over NULL.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            Return (If(varResult, New DateTime(1900, 1, 1)))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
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

    ''' <summary>
    ''' The value is held as text of up to 50 characters, not as a date or time type. Nothing in
    ''' this class checks its format.
    ''' </summary>
    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    <XmlAttribute("HoraTermo")> _
    Public Property HoraTermo() As String
        Get
            ' HoraTermo is stored as unchecked text, the same way as HoraInicio, and nothing in
            ' this class compares the two.
            Return GetColumnValue(Of String)(Columns.HoraTermo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraTermo, value)
        End Set
    End Property

    ''' <summary>
    ''' The grade is text of up to 50 characters. Its description (up to 250 characters) and its
    ''' Positiva flag sit in separate columns, and nothing in this class ties the three together.
    ''' </summary>
    <XmlAttribute("Nota1P")> _
    Public Property Nota1P() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota1P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota1P, value)
        End Set
    End Property

    ''' <summary>
    ''' The Descricao text is not derived from Nota1P. Setting one leaves the other as it was.
    ''' </summary>
    <XmlAttribute("Nota1PDescricao")> _
    Public Property Nota1PDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota1PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota1PDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL reads as False, so an unset flag looks the same as a stored False.
    ''' Nota1PPositivaHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("Nota1PPositiva")> _
    Public Property Nota1PPositiva() As Boolean
        Get
            Dim varResult As Boolean? = GetColumnValue(Of Boolean?)(Columns.Nota1PPositiva)
            Return (If(varResult, False))
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores a real False, after which Nota1PPositivaHasValue reads True.
            ' Only that HasValue setter writes NULL to this column.
            SetColumnValue(Columns.Nota1PPositiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Nota1PPositivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Nota1PPositiva).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Turning the flag on for a NULL column stores False; a stored True stays True.
            Dim hasValue = GetColumnValue(Of Boolean?)(Columns.Nota1PPositiva)
            If Not value Then
                SetColumnValue(Columns.Nota1PPositiva, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Nota1PPositiva, False)
            End If
        End Set
    End Property

    <XmlAttribute("Nota2P")> _
    Public Property Nota2P() As String
        Get
            ' Start of the Nota2P group, which repeats the Nota1P layout at indexes 30 to 32.
            Return GetColumnValue(Of String)(Columns.Nota2P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota2P, value)
        End Set
    End Property

    <XmlAttribute("Nota2PDescricao")> _
    Public Property Nota2PDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota2PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota2PDescricao, value)
        End Set
    End Property

    <XmlAttribute("Nota2PPositiva")> _
    Public Property Nota2PPositiva() As Boolean
        Get
            ' Worked case: NULL reads False with Nota2PPositivaHasValue False; a stored False
            ' reads False with the flag True; a stored True reads True with the flag True.
            Dim varResult As Boolean? = GetColumnValue(Of Boolean?)(Columns.Nota2PPositiva)
            Return (If(varResult, False))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Nota2PPositiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Nota2PPositivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Nota2PPositiva).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Boolean?)(Columns.Nota2PPositiva)
            If Not value Then
                SetColumnValue(Columns.Nota2PPositiva, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Nota2PPositiva, False)
            End If
        End Set
    End Property

    <XmlAttribute("Nota3P")> _
    Public Property Nota3P() As String
        Get
            ' Start of the Nota3P group, at indexes 33 to 35.
            Return GetColumnValue(Of String)(Columns.Nota3P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota3P, value)
        End Set
    End Property

    <XmlAttribute("Nota3PDescricao")> _
    Public Property Nota3PDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota3PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota3PDescricao, value)
        End Set
    End Property

    <XmlAttribute("Nota3PPositiva")> _
    Public Property Nota3PPositiva() As Boolean
        Get
            Dim varResult As Boolean? = GetColumnValue(Of Boolean?)(Columns.Nota3PPositiva)
            Return (If(varResult, False))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Nota3PPositiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Nota3PPositivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Nota3PPositiva).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Boolean?)(Columns.Nota3PPositiva)
            If Not value Then
                SetColumnValue(Columns.Nota3PPositiva, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' Over a NULL column the True branch stores False, so Nota3PPositiva still reads
                ' False and only the HasValue flag changes.
                SetColumnValue(Columns.Nota3PPositiva, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Proposed grades mirror the Nota columns term by term: text value, description and a nullable
    ''' flag, with the same length limits.
    ''' </summary>
    <XmlAttribute("NotaProposta1P")> _
    Public Property NotaProposta1P() As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta1P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta1P, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta1PDescricao")> _
    Public Property NotaProposta1PDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta1PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta1PDescricao, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta1PPositiva")> _
    Public Property NotaProposta1PPositiva() As Boolean
        Get
            ' NULL reads as False here, as it does for the Nota Positiva flags.
            Dim varResult As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaProposta1PPositiva)
            Return (If(varResult, False))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NotaProposta1PPositiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NotaProposta1PPositivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.NotaProposta1PPositiva).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The setter works three ways, as Nota1PPositivaHasValue does, here for the column at
            ' index 38.
            Dim hasValue = GetColumnValue(Of Boolean?)(Columns.NotaProposta1PPositiva)
            If Not value Then
                SetColumnValue(Columns.NotaProposta1PPositiva, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.NotaProposta1PPositiva, False)
            End If
        End Set
    End Property

    <XmlAttribute("NotaProposta2P")> _
    Public Property NotaProposta2P() As String
        Get
            ' Start of the NotaProposta2P group, at indexes 39 to 41.
            Return GetColumnValue(Of String)(Columns.NotaProposta2P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta2P, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta2PDescricao")> _
    Public Property NotaProposta2PDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta2PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta2PDescricao, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta2PPositiva")> _
    Public Property NotaProposta2PPositiva() As Boolean
        Get
            Dim varResult As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaProposta2PPositiva)
            Return (If(varResult, False))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NotaProposta2PPositiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NotaProposta2PPositivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.NotaProposta2PPositiva).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue = GetColumnValue(Of Boolean?)(Columns.NotaProposta2PPositiva)
            If Not value Then
                SetColumnValue(Columns.NotaProposta2PPositiva, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.NotaProposta2PPositiva, False)
            End If
        End Set
    End Property

    <XmlAttribute("NotaProposta3P")> _
    Public Property NotaProposta3P() As String
        Get
            ' Start of the NotaProposta3P group, at indexes 42 to 44, the last columns of the
            ' table.
            Return GetColumnValue(Of String)(Columns.NotaProposta3P)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta3P, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta3PDescricao")> _
    Public Property NotaProposta3PDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaProposta3PDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaProposta3PDescricao, value)
        End Set
    End Property

    <XmlAttribute("NotaProposta3PPositiva")> _
    Public Property NotaProposta3PPositiva() As Boolean
        Get
            Dim varResult As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaProposta3PPositiva)
            Return (If(varResult, False))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NotaProposta3PPositiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NotaProposta3PPositivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.NotaProposta3PPositiva).HasValue Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' This is the last HasValue property in the class and follows the same rules as every
            ' other Boolean flag.
            Dim hasValue = GetColumnValue(Of Boolean?)(Columns.NotaProposta3PPositiva)
            If Not value Then
                SetColumnValue(Columns.NotaProposta3PPositiva, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.NotaProposta3PPositiva, False)
            End If
        End Set
    End Property

#End Region
#Region "Shared Query Methods"
    ''' <summary>
    ''' Every Integer, Date and Boolean parameter is a non-nullable value type, so the new row gets
    ''' a real value in each of those columns. A 0 is stored as 0, not as NULL. A Date argument left
    ''' as Nothing becomes 0001-01-01, not the 1900-01-01 placeholder the getters use. The primary
    ''' key is not a parameter because its column is auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_AlunoFaltasNotasApagadas As Integer, ByVal varFk_MatrizCurricular As Integer, ByVal varNomeTurma As String, ByVal varFk_Ano As Integer, ByVal varFk_AvaliacaoQuantitativaQualitativa1Periodo As Integer, ByVal varFk_Alinea1Periodo As Integer, ByVal varFk_AvaliacaoQuantitativaQualitativa2Periodo As Integer, ByVal varFk_Alinea2Periodo As Integer, ByVal varFk_AvaliacaoQuantitativaQualitativa3Periodo As Integer, ByVal varFk_Alinea3Periodo As Integer, ByVal varCreatedOnLMNota As Date, ByVal varCreatedByLMNota As String, ByVal varModifiedOnLMNota As Date, ByVal varModifiedByLMNota As String, ByVal varSintese1Periodo As String, ByVal varFk_PropostaAvaliacao1Periodo As Integer, ByVal varSintese2Periodo As String, ByVal varFk_PropostaAvaliacao2Periodo As Integer, ByVal varSintese3Periodo As String, ByVal varFk_PropostaAvaliacao3Periodo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varNota1P As String, ByVal varNota1PDescricao As String, ByVal varNota1PPositiva As Boolean, ByVal varNota2P As String, ByVal varNota2PDescricao As String, ByVal varNota2PPositiva As Boolean, ByVal varNota3P As String, ByVal varNota3PDescricao As String, ByVal varNota3PPositiva As Boolean, ByVal varNotaProposta1P As String, ByVal varNotaProposta1PDescricao As String, ByVal varNotaProposta1PPositiva As Boolean, ByVal varNotaProposta2P As String, ByVal varNotaProposta2PDescricao As String, ByVal varNotaProposta2PPositiva As Boolean, ByVal varNotaProposta3P As String, ByVal varNotaProposta3PDescricao As String, ByVal varNotaProposta3PPositiva As Boolean)
        ' The parameterless constructor builds the schema, applies defaults and marks the record
        ' new, so the Save below inserts.
        Dim item As New MatriculaNotasApagada()

        ' Each assignment goes through a property setter that writes its own column by name, so
        ' the order here has no effect on Save. It simply follows schema order from index 1 to 44.
        item.Fk_AlunoFaltasNotasApagadas = varFk_AlunoFaltasNotasApagadas
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        ' Strings are stored as passed, so Nothing for varNomeTurma leaves that column as Nothing,
        ' while the Integer columns around it always receive a value.
        item.NomeTurma = varNomeTurma
        item.Fk_Ano = varFk_Ano
        item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo
        item.Fk_Alinea1Periodo = varFk_Alinea1Periodo
        item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo
        item.Fk_Alinea2Periodo = varFk_Alinea2Periodo
        item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo
        item.Fk_Alinea3Periodo = varFk_Alinea3Periodo
        ' The Date goes straight to the setter, so after this line CreatedOnLMNotaHasValue is True
        ' whatever the argument was.
        item.CreatedOnLMNota = varCreatedOnLMNota
        item.CreatedByLMNota = varCreatedByLMNota
        item.ModifiedOnLMNota = varModifiedOnLMNota
        item.ModifiedByLMNota = varModifiedByLMNota
        item.Sintese1Periodo = varSintese1Periodo
        item.Fk_PropostaAvaliacao1Periodo = varFk_PropostaAvaliacao1Periodo
        item.Sintese2Periodo = varSintese2Periodo
        item.Fk_PropostaAvaliacao2Periodo = varFk_PropostaAvaliacao2Periodo
        item.Sintese3Periodo = varSintese3Periodo
        item.Fk_PropostaAvaliacao3Periodo = varFk_PropostaAvaliacao3Periodo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Nota1P = varNota1P
        item.Nota1PDescricao = varNota1PDescricao
        ' The Boolean setter stores False as a real value, so Nota1PPositivaHasValue reads True on
        ' the inserted row even when varNota1PPositiva is False.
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

        ' HttpContext.Current is Nothing outside a web request, so the thread principal supplies
        ' the user name instead. That way the same helper works with or without a request. The
        ' name is passed to Save as the acting user.
        if System.Web.HttpContext.Current IsNot Nothing then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Takes the key first, then the same 44 values in the same order as Insert's parameters. A
    ''' call to Insert becomes an Update by adding the row's key in front.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MatriculaNotasApagadas As Integer, ByVal varFk_AlunoFaltasNotasApagadas As Integer, ByVal varFk_MatrizCurricular As Integer, ByVal varNomeTurma As String, ByVal varFk_Ano As Integer, ByVal varFk_AvaliacaoQuantitativaQualitativa1Periodo As Integer, ByVal varFk_Alinea1Periodo As Integer, ByVal varFk_AvaliacaoQuantitativaQualitativa2Periodo As Integer, ByVal varFk_Alinea2Periodo As Integer, ByVal varFk_AvaliacaoQuantitativaQualitativa3Periodo As Integer, ByVal varFk_Alinea3Periodo As Integer, ByVal varCreatedOnLMNota As Date, ByVal varCreatedByLMNota As String, ByVal varModifiedOnLMNota As Date, ByVal varModifiedByLMNota As String, ByVal varSintese1Periodo As String, ByVal varFk_PropostaAvaliacao1Periodo As Integer, ByVal varSintese2Periodo As String, ByVal varFk_PropostaAvaliacao2Periodo As Integer, ByVal varSintese3Periodo As String, ByVal varFk_PropostaAvaliacao3Periodo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varNota1P As String, ByVal varNota1PDescricao As String, ByVal varNota1PPositiva As Boolean, ByVal varNota2P As String, ByVal varNota2PDescricao As String, ByVal varNota2PPositiva As Boolean, ByVal varNota3P As String, ByVal varNota3PDescricao As String, ByVal varNota3PPositiva As Boolean, ByVal varNotaProposta1P As String, ByVal varNotaProposta1PDescricao As String, ByVal varNotaProposta1PPositiva As Boolean, ByVal varNotaProposta2P As String, ByVal varNotaProposta2PDescricao As String, ByVal varNotaProposta2PPositiva As Boolean, ByVal varNotaProposta3P As String, ByVal varNotaProposta3PDescricao As String, ByVal varNotaProposta3PPositiva As Boolean)
        ' The object is built fresh and never loaded from the database, so the saved row takes
        ' every value passed in. Callers must supply every column, including ones they don't mean
        ' to change. Passing 0, Nothing or False overwrites what was stored. The Integer, Date and
        ' Boolean parameters cannot carry NULL, so this method cannot clear those columns.
        Dim item As New MatriculaNotasApagada()

        ' The key is what Save uses to find the row to change. Because the column is
        ' auto-increment, this must be the key of an existing row, not a new number.
        item.Pk_MatriculaNotasApagadas = varPk_MatriculaNotasApagadas
        ' Integer arguments are stored as given, so an Update that passes 0 for a column that was
        ' NULL leaves it holding 0 afterwards.
        item.Fk_AlunoFaltasNotasApagadas = varFk_AlunoFaltasNotasApagadas
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        item.NomeTurma = varNomeTurma
        item.Fk_Ano = varFk_Ano
        item.Fk_AvaliacaoQuantitativaQualitativa1Periodo = varFk_AvaliacaoQuantitativaQualitativa1Periodo
        item.Fk_Alinea1Periodo = varFk_Alinea1Periodo
        item.Fk_AvaliacaoQuantitativaQualitativa2Periodo = varFk_AvaliacaoQuantitativaQualitativa2Periodo
        item.Fk_Alinea2Periodo = varFk_Alinea2Periodo
        item.Fk_AvaliacaoQuantitativaQualitativa3Periodo = varFk_AvaliacaoQuantitativaQualitativa3Periodo
        item.Fk_Alinea3Periodo = varFk_Alinea3Periodo
        ' The LMNota audit fields are plain data here. Insert and Update copy them from the
        ' arguments and set no time or user of their own.
        item.CreatedOnLMNota = varCreatedOnLMNota
        item.CreatedByLMNota = varCreatedByLMNota
        item.ModifiedOnLMNota = varModifiedOnLMNota
        item.ModifiedByLMNota = varModifiedByLMNota
        item.Sintese1Periodo = varSintese1Periodo
        item.Fk_PropostaAvaliacao1Periodo = varFk_PropostaAvaliacao1Periodo
        item.Sintese2Periodo = varSintese2Periodo
        item.Fk_PropostaAvaliacao2Periodo = varFk_PropostaAvaliacao2Periodo
        item.Sintese3Periodo = varSintese3Periodo
        item.Fk_PropostaAvaliacao3Periodo = varFk_PropostaAvaliacao3Periodo
        ' CreatedOn and CreatedBy are overwritten by the arguments too. To keep the row's creation
        ' data, pass the values already stored.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        ' ModifiedOn and ModifiedBy are taken from the arguments, like every other column in this
        ' method.
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Nota1P = varNota1P
        item.Nota1PDescricao = varNota1PDescricao
        ' As in Insert, each Boolean argument is stored as a value, so after the update every
        ' Positiva column is non-NULL.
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
        ' Save chooses between INSERT and UPDATE from IsNew. The parameterless constructor marked
        ' this object as new, so without this line Save would add a second row instead of changing
        ' the row with the given key.
        item.IsNew = False

        ' As in Insert, the user name comes from the web request when there is one, otherwise from
        ' the thread principal.
        if System.Web.HttpContext.Current IsNot Nothing then
            ' Save updates at this point because IsNew was cleared above.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Index 0 matches the first Add in GetTableSchema, and every accessor below depends on that
    ''' order. Reading through Schema builds the description on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MatriculaNotasApagadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Returns the TableColumn object at index 1, not the name string;
    ''' Columns.Fk_AlunoFaltasNotasApagadas holds the name.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AlunoFaltasNotasApagadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2. The returned column has the ColumnName Fk_MatrizCurricular, spelled with a
    ''' lowercase k.
    ''' </summary>
    Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3, the 255-character NomeTurma column.
    ''' </summary>
    Public Shared ReadOnly Property NomeTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5, the first of the six alternating 1Periodo to 3Periodo columns that end at index 10.
    ''' </summary>
    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_Alinea1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_Alinea2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativa3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_Alinea3PeriodoColumn() As TableSchema.TableColumn
        Get
            ' Index 10.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnLMNotaColumn() As TableSchema.TableColumn
        Get
            ' Index 11, the first of the four DateTime columns.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByLMNotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnLMNotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByLMNotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Sintese1PeriodoColumn() As TableSchema.TableColumn
        Get
            ' Index 15, the first Sintese column.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PropostaAvaliacao1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property Sintese2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PropostaAvaliacao2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Sintese3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PropostaAvaliacao3PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 21.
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

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            ' Index 25, an AnsiString column of length 50.
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Nota1PColumn() As TableSchema.TableColumn
        Get
            ' Index 27, the start of the six three-column grade groups that end at index 44.
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property Nota1PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property Nota1PPositivaColumn() As TableSchema.TableColumn
        Get
            ' Index 29, the first Boolean column.
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property Nota2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property Nota2PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property Nota2PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property Nota3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property Nota3PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property Nota3PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta1PColumn() As TableSchema.TableColumn
        Get
            ' Index 36, the start of the NotaProposta groups.
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta1PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta1PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta2PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta2PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property NotaProposta3PDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property

    ''' <summary>
    ''' Index 44 is the last column added, which makes 45 columns in all. A new column added at the
    ''' end of GetTableSchema would take index 45.
    ''' </summary>
    Public Shared ReadOnly Property NotaProposta3PPositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each field holds the database column name that the property getters and setters use as the
    ''' key. The values must equal the ColumnName strings in GetTableSchema; for example,
    ''' Pk_MatriculaNotasApagadas holds "PK_MatriculaNotasApagadas".
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and the shared
        ''' fields below do not count. This field is what lets the structure compile, so removing it
        ''' breaks the build even though nothing reads it.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The value uses PK_, while the field uses Pk_. Twelve fields in this structure differ
        ''' from their values only in the case of that prefix, and lookups always use the value.
        ''' </summary>
        Public Shared Pk_MatriculaNotasApagadas As String = "PK_MatriculaNotasApagadas"
        Public Shared Fk_AlunoFaltasNotasApagadas As String = "FK_AlunoFaltasNotasApagadas"
        ''' <summary>
        ''' Here the field and value match exactly, with Fk_ in both, unlike the FK_ values around
        ''' it.
        ''' </summary>
        Public Shared Fk_MatrizCurricular As String = "Fk_MatrizCurricular"
        ''' <summary>
        ''' From here on, every field without a key prefix holds a value identical to its own name.
        ''' </summary>
        Public Shared NomeTurma As String = "NomeTurma"
        ''' <summary>
        ''' The fields are Public Shared but neither ReadOnly nor Const, so assigning a new string
        ''' to one changes the column key that the matching property uses for every record.
        ''' </summary>
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa1Periodo As String = "FK_AvaliacaoQuantitativaQualitativa1Periodo"
        Public Shared Fk_Alinea1Periodo As String = "FK_Alinea1Periodo"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa2Periodo As String = "FK_AvaliacaoQuantitativaQualitativa2Periodo"
        Public Shared Fk_Alinea2Periodo As String = "FK_Alinea2Periodo"
        Public Shared Fk_AvaliacaoQuantitativaQualitativa3Periodo As String = "FK_AvaliacaoQuantitativaQualitativa3Periodo"
        Public Shared Fk_Alinea3Periodo As String = "FK_Alinea3Periodo"
        Public Shared CreatedOnLMNota As String = "CreatedOnLMNota"
        Public Shared CreatedByLMNota As String = "CreatedByLMNota"
        Public Shared ModifiedOnLMNota As String = "ModifiedOnLMNota"
        Public Shared ModifiedByLMNota As String = "ModifiedByLMNota"
        Public Shared Sintese1Periodo As String = "Sintese1Periodo"
        ''' <summary>
        ''' This is another FK_ value behind an Fk_ field name, as are the two PropostaAvaliacao
        ''' fields below.
        ''' </summary>
        Public Shared Fk_PropostaAvaliacao1Periodo As String = "FK_PropostaAvaliacao1Periodo"
        Public Shared Sintese2Periodo As String = "Sintese2Periodo"
        Public Shared Fk_PropostaAvaliacao2Periodo As String = "FK_PropostaAvaliacao2Periodo"
        Public Shared Sintese3Periodo As String = "Sintese3Periodo"
        Public Shared Fk_PropostaAvaliacao3Periodo As String = "FK_PropostaAvaliacao3Periodo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"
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
        ''' <summary>
        ''' This is the last of the 45 names. It must stay in step with the last Add in
        ''' GetTableSchema and with NotaProposta3PPositivaColumn at index 44.
        ''' </summary>
        Public Shared NotaProposta3PPositiva As String = "NotaProposta3PPositiva"
    End Structure

#End Region
End Class
End Namespace
