' Maps one row of the dbo.P_ProfessorSumarioModulo table to a SubSonic ActiveRecord object, with a
' lazily built column schema, typed properties over the record's column values, shared insert and
' update helpers, and shared accessors for each column definition. Every path that touches data
' first goes through SetSQLProps, which builds the 21-column table definition once and registers
' it with the SubSonicProviderEnsinoBasico provider. Constructors, Schema, CreateQuery and the
' typed column accessors all share that single definition. Properties read and write through
' GetColumnValue and SetColumnValue, keyed by the strings in the Columns structure, which must
' equal the column names given in the schema. Nullable columns appear as plain values that
' substitute a placeholder for null, each paired with a HasValue property that reports the null or
' sets and clears it.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Serializable plus the XmlAttribute markings let a record travel in binary form or as XML
''' attributes. The HasValue flags are XmlIgnore, so XML output carries only the placeholder values:
''' a null DataSumario is written as the getter's 1900-01-01, and on reading back it becomes that
''' real date instead of null.
''' </summary>
<Serializable()> _
Public Class ProfessorSumarioModulo
    Inherits ActiveRecord(Of ProfessorSumarioModulo)

#Region ".ctors and Default Settings"


    ''' <summary>
    ''' Builds a blank record for insertion. The schema is built first so that SetDefaults has
    ''' columns to fill. MarkNew then flags the record as new, which is what makes Save issue an
    ''' INSERT; Update flips the same flag on an instance built this way to get an UPDATE instead.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' A second blank-record constructor that never calls SetDefaults. With True it calls
    ''' ForceDefaults instead, and with False the columns get neither default step. In both cases
    ''' the record is still marked new, so Save inserts it.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Single wrapper around SetDefaults, used by the parameterless and both loading constructors;
    ''' the boolean constructor does not call it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are applied before LoadByKey runs. This
    ''' constructor does not call MarkNew, so whether the record counts as new after the load is
    ''' left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any single column. columnName must name a column of this schema, so the strings in
    ''' Columns are the values to use; for example, Columns.Fk_Turma passes "FK_Turma".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared and cheap to repeat. GetTableSchema returns at once after the first build, so calling
    ''' this from every constructor and from Schema costs only a flag check after that.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy accessor. When BaseSchema has not been set yet, it triggers the build, so shared
    ''' callers such as CreateQuery and the typed column properties work even before any instance
    ''' has been constructed.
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
    ''' Builds the table definition once, guarded by IsSchemaInitialized. Column order here carries
    ''' weight: the typed column accessors fetch columns by position 0 to 20. Inserting, removing or
    ''' reordering a column here therefore shifts every accessor after it to the wrong column.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("P_ProfessorSumarioModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Places the table in the dbo schema of the provider's database.
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkProfessorSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The only primary key and the only AutoIncrement column. Because the database assigns
            ' it on insert, Insert never sets Pk_ProfessorSumario, while Update must set it to
            ' pick the row.
            colvarPkProfessorSumario.ColumnName = "PK_ProfessorSumario"
            colvarPkProfessorSumario.DataType = DbType.Int32
            ' MaxLength 0 is used for every fixed-size type in this table (Int32, DateTime,
            ' Boolean); only the AnsiString columns carry a length.
            colvarPkProfessorSumario.MaxLength = 0
            colvarPkProfessorSumario.AutoIncrement = True
            ' Not nullable, unlike every other column. That is why Pk_ProfessorSumario has no null
            ' placeholder and no HasValue partner.
            colvarPkProfessorSumario.IsNullable = False
            colvarPkProfessorSumario.IsPrimaryKey = True
            colvarPkProfessorSumario.IsForeignKey = False
            colvarPkProfessorSumario.IsReadOnly = False
            ' Being added first gives this column index 0, which Pk_ProfessorSumarioColumn relies
            ' on.
            schemaTable.Columns.Add(colvarPkProfessorSumario)

            Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkProfessor.ColumnName = "FK_Professor"
            colvarFkProfessor.DataType = DbType.Int32
            colvarFkProfessor.MaxLength = 0
            colvarFkProfessor.AutoIncrement = False
            colvarFkProfessor.IsNullable = True
            colvarFkProfessor.IsPrimaryKey = False
            ' Every FK_ column, this one included, is declared as a plain nullable Int32 with
            ' IsForeignKey False, so the schema itself records no relation to other tables.
            colvarFkProfessor.IsForeignKey = False
            colvarFkProfessor.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkProfessor)

            Dim colvarDataSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataSumario.ColumnName = "DataSumario"
            ' Nullable DateTime. Its property reads a null back as 1900-01-01, so that date cannot
            ' be told apart from a missing value without DataSumarioHasValue.
            colvarDataSumario.DataType = DbType.DateTime
            colvarDataSumario.MaxLength = 0
            colvarDataSumario.AutoIncrement = False
            colvarDataSumario.IsNullable = True
            colvarDataSumario.IsPrimaryKey = False
            colvarDataSumario.IsForeignKey = False
            colvarDataSumario.IsReadOnly = False
            schemaTable.Columns.Add(colvarDataSumario)

            Dim colvarFkTempoLectivoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkTempoLectivoTurma.ColumnName = "FK_TempoLectivoTurma"
            colvarFkTempoLectivoTurma.DataType = DbType.Int32
            colvarFkTempoLectivoTurma.MaxLength = 0
            colvarFkTempoLectivoTurma.AutoIncrement = False
            colvarFkTempoLectivoTurma.IsNullable = True
            colvarFkTempoLectivoTurma.IsPrimaryKey = False
            colvarFkTempoLectivoTurma.IsForeignKey = False
            colvarFkTempoLectivoTurma.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkTempoLectivoTurma)

            Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkTurma.ColumnName = "FK_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkTurma)

            Dim colvarFkModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkModulo.ColumnName = "FK_Modulo"
            colvarFkModulo.DataType = DbType.Int32
            colvarFkModulo.MaxLength = 0
            colvarFkModulo.AutoIncrement = False
            colvarFkModulo.IsNullable = True
            colvarFkModulo.IsPrimaryKey = False
            colvarFkModulo.IsForeignKey = False
            colvarFkModulo.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkModulo)

            Dim colvarNumeroSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroSumario.ColumnName = "NumeroSumario"
            colvarNumeroSumario.DataType = DbType.Int32
            colvarNumeroSumario.MaxLength = 0
            colvarNumeroSumario.AutoIncrement = False
            colvarNumeroSumario.IsNullable = True
            colvarNumeroSumario.IsPrimaryKey = False
            colvarNumeroSumario.IsForeignKey = False
            colvarNumeroSumario.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroSumario)

            Dim colvarDescricaoSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricaoSumario.ColumnName = "DescricaoSumario"
            ' DbType.AnsiString is the non-Unicode string type; all six string columns in this
            ' table use it.
            colvarDescricaoSumario.DataType = DbType.AnsiString
            ' Integer.MaxValue marks the description as unbounded text, unlike the other
            ' AnsiString columns here, which are declared with MaxLength 50.
            colvarDescricaoSumario.MaxLength = Integer.MaxValue
            colvarDescricaoSumario.AutoIncrement = False
            colvarDescricaoSumario.IsNullable = True
            colvarDescricaoSumario.IsPrimaryKey = False
            colvarDescricaoSumario.IsForeignKey = False
            colvarDescricaoSumario.IsReadOnly = False
            schemaTable.Columns.Add(colvarDescricaoSumario)

            Dim colvarDataGravacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataGravacao.ColumnName = "DataGravacao"
            colvarDataGravacao.DataType = DbType.DateTime
            colvarDataGravacao.MaxLength = 0
            colvarDataGravacao.AutoIncrement = False
            colvarDataGravacao.IsNullable = True
            colvarDataGravacao.IsPrimaryKey = False
            colvarDataGravacao.IsForeignKey = False
            colvarDataGravacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarDataGravacao)

            Dim colvarFkOfertaTurnoModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkOfertaTurnoModulo.ColumnName = "FK_OfertaTurnoModulo"
            colvarFkOfertaTurnoModulo.DataType = DbType.Int32
            colvarFkOfertaTurnoModulo.MaxLength = 0
            colvarFkOfertaTurnoModulo.AutoIncrement = False
            colvarFkOfertaTurnoModulo.IsNullable = True
            colvarFkOfertaTurnoModulo.IsPrimaryKey = False
            colvarFkOfertaTurnoModulo.IsForeignKey = False
            colvarFkOfertaTurnoModulo.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkOfertaTurnoModulo)

            Dim colvarMateriaDaModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMateriaDaModulo.ColumnName = "MateriaDaModulo"
            ' The only Boolean column. Because it is nullable, it has three states (null, False,
            ' True), but its property collapses null into False.
            colvarMateriaDaModulo.DataType = DbType.Boolean
            colvarMateriaDaModulo.MaxLength = 0
            colvarMateriaDaModulo.AutoIncrement = False
            colvarMateriaDaModulo.IsNullable = True
            colvarMateriaDaModulo.IsPrimaryKey = False
            colvarMateriaDaModulo.IsForeignKey = False
            colvarMateriaDaModulo.IsReadOnly = False
            schemaTable.Columns.Add(colvarMateriaDaModulo)

            ' This column and the two after it (FK_ModuloQueFoiSubstituido,
            ' FK_OfertaTurnoModuloSubstituido) follow the same nullable Int32 layout as the other
            ' FK_ columns and occupy indexes 11 to 13.
            Dim colvarFkProfessorQueFoiSubstituido As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkProfessorQueFoiSubstituido.ColumnName = "FK_ProfessorQueFoiSubstituido"
            colvarFkProfessorQueFoiSubstituido.DataType = DbType.Int32
            colvarFkProfessorQueFoiSubstituido.MaxLength = 0
            colvarFkProfessorQueFoiSubstituido.AutoIncrement = False
            colvarFkProfessorQueFoiSubstituido.IsNullable = True
            colvarFkProfessorQueFoiSubstituido.IsPrimaryKey = False
            colvarFkProfessorQueFoiSubstituido.IsForeignKey = False
            colvarFkProfessorQueFoiSubstituido.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkProfessorQueFoiSubstituido)

            Dim colvarFkModuloQueFoiSubstituido As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkModuloQueFoiSubstituido.ColumnName = "FK_ModuloQueFoiSubstituido"
            colvarFkModuloQueFoiSubstituido.DataType = DbType.Int32
            colvarFkModuloQueFoiSubstituido.MaxLength = 0
            colvarFkModuloQueFoiSubstituido.AutoIncrement = False
            colvarFkModuloQueFoiSubstituido.IsNullable = True
            colvarFkModuloQueFoiSubstituido.IsPrimaryKey = False
            colvarFkModuloQueFoiSubstituido.IsForeignKey = False
            colvarFkModuloQueFoiSubstituido.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkModuloQueFoiSubstituido)

            Dim colvarFkOfertaTurnoModuloSubstituido As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkOfertaTurnoModuloSubstituido.ColumnName = "FK_OfertaTurnoModuloSubstituido"
            colvarFkOfertaTurnoModuloSubstituido.DataType = DbType.Int32
            colvarFkOfertaTurnoModuloSubstituido.MaxLength = 0
            colvarFkOfertaTurnoModuloSubstituido.AutoIncrement = False
            colvarFkOfertaTurnoModuloSubstituido.IsNullable = True
            colvarFkOfertaTurnoModuloSubstituido.IsPrimaryKey = False
            colvarFkOfertaTurnoModuloSubstituido.IsForeignKey = False
            colvarFkOfertaTurnoModuloSubstituido.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkOfertaTurnoModuloSubstituido)

            Dim colvarSumarioAulasConjuntas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSumarioAulasConjuntas.ColumnName = "SumarioAulasConjuntas"
            colvarSumarioAulasConjuntas.DataType = DbType.AnsiString
            ' Stored as text of up to 50 characters rather than as a number or key, so this class
            ' does no parsing of its contents.
            colvarSumarioAulasConjuntas.MaxLength = 50
            colvarSumarioAulasConjuntas.AutoIncrement = False
            colvarSumarioAulasConjuntas.IsNullable = True
            colvarSumarioAulasConjuntas.IsPrimaryKey = False
            colvarSumarioAulasConjuntas.IsForeignKey = False
            colvarSumarioAulasConjuntas.IsReadOnly = False
            schemaTable.Columns.Add(colvarSumarioAulasConjuntas)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The audit columns CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are declared as
            ' ordinary writable columns. Insert and Update fill them from their parameters like
            ' any other field.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHoraInicio.ColumnName = "HoraInicio"
            ' HoraInicio and HoraTermo are stored as strings of up to 50 characters, not as times,
            ' so this class does no time parsing, validation or ordering on them.
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schemaTable.Columns.Add(colvarHoraInicio)

            Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False
            schemaTable.Columns.Add(colvarHoraTermo)

            ' From this point Schema returns this table without rebuilding it. The following call
            ' makes the same definition known to the provider under the table's name.
            BaseSchema = schemaTable
            ' Add this table to the list of table schemas in the provider
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSumarioModulo", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query against this table. Going through Schema guarantees the table
    ''' definition exists first, so this can be called before any record is created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Read as a plain Integer with no null handling, matching the non-nullable key column. Setting
    ''' it on an instance is how Update aims its save at an existing row.
    ''' </summary>
    <XmlAttribute("Pk_ProfessorSumario")> _
    Public Property Pk_ProfessorSumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorSumario, value)
        End Set
    End Property

    ''' <summary>
    ''' Null-to-placeholder pattern shared by every nullable Integer property in this class. The
    ''' column is read as Integer?, and a null comes back as 0, so 0 alone cannot tell a stored 0
    ''' from a missing value; Fk_ProfessorHasValue makes that distinction. The setter always stores
    ''' a non-null value, so assigning 0 writes 0, not null.
    ''' </summary>
    <XmlAttribute("Fk_Professor")> _
    Public Property Fk_Professor() As Integer
        Get
            Dim varFk_Professor As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
            If Not varFk_Professor.HasValue Then
                Return 0
            Else
                Return varFk_Professor.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    ''' <summary>
    ''' Get reports whether the column is non-null. Set False writes Nothing, making the column
    ''' null. Set True writes the 0 placeholder only when the column is currently null and otherwise
    ''' leaves the existing value alone. Example: with FK_Professor = 42, setting True keeps 42,
    ''' setting False clears it, and setting True again yields 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProfessorHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Professor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)

            ' Tested first, so False always clears the column whatever it currently holds.
            If Not value Then
                SetColumnValue(Columns.Fk_Professor, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_Professor, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime form of the same pattern. A null reads back as 1900-01-01, and that same date is
    ''' what DataSumarioHasValue writes when it is switched on. So through this property a stored
    ''' 1900-01-01 and a null look identical; only DataSumarioHasValue separates them.
    ''' </summary>
    <XmlAttribute("DataSumario")> _
    Public Property DataSumario() As DateTime
        Get
            Dim varDataSumario As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSumario)
            If Not varDataSumario.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varDataSumario.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSumario, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Fk_ProfessorHasValue, with 1900-01-01 as the placeholder written when
    ''' switching from null to True; an existing date is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataSumarioHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataSumario).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSumario)

            If Not value Then
                SetColumnValue(Columns.DataSumario, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.DataSumario, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with 0 for null. Reading a missing value and then writing it back through
    ''' this setter turns the null into a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_TempoLectivoTurma")> _
    Public Property Fk_TempoLectivoTurma() As Integer
        Get
            Dim varFk_TempoLectivoTurma As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivoTurma)
            If Not varFk_TempoLectivoTurma.HasValue Then
                Return 0
            Else
                Return varFk_TempoLectivoTurma.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TempoLectivoTurma, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False is the only way in this class to put FK_TempoLectivoTurma back to null,
    ''' because the typed setter above never writes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TempoLectivoTurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivoTurma).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivoTurma)

            If Not value Then
                SetColumnValue(Columns.Fk_TempoLectivoTurma, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_TempoLectivoTurma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with 0 for null; Fk_TurmaHasValue distinguishes an unset turma from a
    ''' stored 0.
    ''' </summary>
    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Dim varFk_Turma As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
            If Not varFk_Turma.HasValue Then
                Return 0
            Else
                Return varFk_Turma.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' Same three-way setter as the other HasValue properties: False clears the column, True on
    ''' null stores 0, and True on an existing value does nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Turma).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)

            If Not value Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with 0 for null. Code that filters or groups by this property treats rows
    ''' without a module as module 0.
    ''' </summary>
    <XmlAttribute("Fk_Modulo")> _
    Public Property Fk_Modulo() As Integer
        Get
            Dim varFk_Modulo As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Modulo)
            If Not varFk_Modulo.HasValue Then
                Return 0
            Else
                Return varFk_Modulo.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Modulo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ModuloHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Modulo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Modulo)

            If Not value Then
                SetColumnValue(Columns.Fk_Modulo, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_Modulo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A row with no NumeroSumario reads as 0, so code that sorts or compares by this property
    ''' places missing numbers alongside a real 0.
    ''' </summary>
    <XmlAttribute("NumeroSumario")> _
    Public Property NumeroSumario() As Integer
        Get
            Dim varNumeroSumario As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroSumario)
            If Not varNumeroSumario.HasValue Then
                Return 0
            Else
                Return varNumeroSumario.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroSumario, value)
        End Set
    End Property

    ''' <summary>
    ''' Use this instead of comparing NumeroSumario with 0 when the question is whether a number was
    ''' ever stored.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroSumarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.NumeroSumario).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroSumario)

            If Not value Then
                SetColumnValue(Columns.NumeroSumario, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.NumeroSumario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties have no placeholder and no HasValue partner; the value from GetColumnValue
    ''' is passed straight through to the caller.
    ''' </summary>
    <XmlAttribute("DescricaoSumario")> _
    Public Property DescricaoSumario() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoSumario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoSumario, value)
        End Set
    End Property

    ''' <summary>
    ''' DateTime with the 1900-01-01 placeholder, like DataSumario. Insert and Update always write a
    ''' real date here, so after either helper the column is non-null.
    ''' </summary>
    <XmlAttribute("DataGravacao")> _
    Public Property DataGravacao() As DateTime
        Get
            Dim varDataGravacao As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataGravacao)
            If Not varDataGravacao.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varDataGravacao.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataGravacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching to True on a null column stores 1900-01-01, not the current time.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataGravacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataGravacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataGravacao)

            If Not value Then
                SetColumnValue(Columns.DataGravacao, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.DataGravacao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with 0 for null, the same pattern as the other FK_ properties.
    ''' </summary>
    <XmlAttribute("Fk_OfertaTurnoModulo")> _
    Public Property Fk_OfertaTurnoModulo() As Integer
        Get
            Dim varFk_OfertaTurnoModulo As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurnoModulo)
            If Not varFk_OfertaTurnoModulo.HasValue Then
                Return 0
            Else
                Return varFk_OfertaTurnoModulo.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_OfertaTurnoModulo, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears FK_OfertaTurnoModulo to null; True fills in 0 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_OfertaTurnoModuloHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurnoModulo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurnoModulo)

            If Not value Then
                SetColumnValue(Columns.Fk_OfertaTurnoModulo, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_OfertaTurnoModulo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Boolean exposed as Boolean: a null reads as False. Only MateriaDaModuloHasValue
    ''' tells an unset flag from an explicit False.
    ''' </summary>
    <XmlAttribute("MateriaDaModulo")> _
    Public Property MateriaDaModulo() As Boolean
        Get
            Dim varMateriaDaModulo As Boolean? = GetColumnValue(Of Boolean?)(Columns.MateriaDaModulo)
            If Not varMateriaDaModulo.HasValue Then
                Return False
            Else
                Return varMateriaDaModulo.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.MateriaDaModulo, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching to True on a null column stores False, not True, because the placeholder for this
    ''' type is False. This setter only makes the column non-null; it never turns the flag on.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MateriaDaModuloHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.MateriaDaModulo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MateriaDaModulo)

            If Not value Then
                SetColumnValue(Columns.MateriaDaModulo, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.MateriaDaModulo, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with 0 for null. Like the other two Substituido properties, it is written
    ''' unconditionally by Insert and Update, so those helpers store 0 here rather than null when 0
    ''' is passed.
    ''' </summary>
    <XmlAttribute("Fk_ProfessorQueFoiSubstituido")> _
    Public Property Fk_ProfessorQueFoiSubstituido() As Integer
        Get
            Dim varFk_ProfessorQueFoiSubstituido As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorQueFoiSubstituido)
            If Not varFk_ProfessorQueFoiSubstituido.HasValue Then
                Return 0
            Else
                Return varFk_ProfessorQueFoiSubstituido.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, value)
        End Set
    End Property

    ''' <summary>
    ''' False is the only way through this class to record that no value is present for this column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProfessorQueFoiSubstituidoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_ProfessorQueFoiSubstituido).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorQueFoiSubstituido)

            If Not value Then
                SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with 0 for null, the same pattern as Fk_Modulo.
    ''' </summary>
    <XmlAttribute("Fk_ModuloQueFoiSubstituido")> _
    Public Property Fk_ModuloQueFoiSubstituido() As Integer
        Get
            Dim varFk_ModuloQueFoiSubstituido As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ModuloQueFoiSubstituido)
            If Not varFk_ModuloQueFoiSubstituido.HasValue Then
                Return 0
            Else
                Return varFk_ModuloQueFoiSubstituido.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloQueFoiSubstituido, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as the other HasValue properties; an existing non-null value survives setting
    ''' True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ModuloQueFoiSubstituidoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_ModuloQueFoiSubstituido).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ModuloQueFoiSubstituido)

            If Not value Then
                SetColumnValue(Columns.Fk_ModuloQueFoiSubstituido, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_ModuloQueFoiSubstituido, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Integer with 0 for null, the same pattern as Fk_OfertaTurnoModulo.
    ''' </summary>
    <XmlAttribute("Fk_OfertaTurnoModuloSubstituido")> _
    Public Property Fk_OfertaTurnoModuloSubstituido() As Integer
        Get
            Dim varFk_OfertaTurnoModuloSubstituido As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurnoModuloSubstituido)
            If Not varFk_OfertaTurnoModuloSubstituido.HasValue Then
                Return 0
            Else
                Return varFk_OfertaTurnoModuloSubstituido.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_OfertaTurnoModuloSubstituido, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears this column to null; True writes 0 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_OfertaTurnoModuloSubstituidoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurnoModuloSubstituido).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurnoModuloSubstituido)

            If Not value Then
                SetColumnValue(Columns.Fk_OfertaTurnoModuloSubstituido, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.Fk_OfertaTurnoModuloSubstituido, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string pass-through. The schema declares at most 50 characters, and nothing in this
    ''' property shortens or checks the value.
    ''' </summary>
    <XmlAttribute("SumarioAulasConjuntas")> _
    Public Property SumarioAulasConjuntas() As String
        Get
            Return GetColumnValue(Of String)(Columns.SumarioAulasConjuntas)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SumarioAulasConjuntas, value)
        End Set
    End Property

    ''' <summary>
    ''' DateTime with the 1900-01-01 placeholder. Because CreatedOn is set only from the value
    ''' passed in, a caller that passes 1900-01-01 stores that date.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not varCreatedOn.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varCreatedOn.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching to True on a null column stores 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string pass-through. Insert and Update fill it from their parameters, independent of
    ''' the user name they pass to Save.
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
    ''' DateTime with the 1900-01-01 placeholder, filled only from the value passed in, like
    ''' CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not varModifiedOn.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varModifiedOn.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears ModifiedOn to null; True on null writes 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And (Not val.HasValue) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string pass-through, filled from parameters by Insert and Update.
    ''' </summary>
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
    ''' Plain string of up to 50 characters in the schema. No time format is imposed by this class.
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

    ''' <summary>
    ''' Plain string, handled the same way as HoraInicio; no check here relates the two values.
    ''' </summary>
    <XmlAttribute("HoraTermo")> _
    Public Property HoraTermo() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraTermo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraTermo, value)
        End Set
    End Property

#End Region


#Region "Inserir"

    ''' <summary>
    ''' Shared insert helper. It builds a new record through the parameterless constructor (schema
    ''' built, defaults applied, marked new), copies each argument through its typed setter and
    ''' saves. There is no key argument because the database assigns the identity value. Each
    ''' parameter is non-nullable, so every nullable column gets a real value: passing 0 or
    ''' 1900-01-01 stores that value, not NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Professor As Integer, ByVal varDataSumario As DateTime, ByVal varFk_TempoLectivoTurma As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Modulo As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As DateTime, ByVal varFk_OfertaTurnoModulo As Integer, ByVal varMateriaDaModulo As Boolean, ByVal varFk_ProfessorQueFoiSubstituido As Integer, ByVal varFk_ModuloQueFoiSubstituido As Integer, ByVal varFk_OfertaTurnoModuloSubstituido As Integer, ByVal varSumarioAulasConjuntas As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
        Dim item As New ProfessorSumarioModulo()

        item.Fk_Professor = varFk_Professor

        item.DataSumario = varDataSumario

        item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma

        item.Fk_Turma = varFk_Turma

        item.Fk_Modulo = varFk_Modulo

        item.NumeroSumario = varNumeroSumario

        item.DescricaoSumario = varDescricaoSumario

        item.DataGravacao = varDataGravacao

        item.Fk_OfertaTurnoModulo = varFk_OfertaTurnoModulo

        ' A False argument stores an explicit False, which MateriaDaModuloHasValue then reports as
        ' present.
        item.MateriaDaModulo = varMateriaDaModulo

        item.Fk_ProfessorQueFoiSubstituido = varFk_ProfessorQueFoiSubstituido

        item.Fk_ModuloQueFoiSubstituido = varFk_ModuloQueFoiSubstituido

        item.Fk_OfertaTurnoModuloSubstituido = varFk_OfertaTurnoModuloSubstituido

        item.SumarioAulasConjuntas = varSumarioAulasConjuntas

        ' The audit fields come from the caller and are not filled in here; the user name handed
        ' to Save below is a separate value from CreatedBy.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.HoraInicio = varHoraInicio

        item.HoraTermo = varHoraTermo

        ' Save takes the acting user's name. Under an ASP.NET request it uses that request's user;
        ' otherwise it uses the thread's current principal, so the same helper works in web and
        ' non-web hosts.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Update"

    ''' <summary>
    ''' Updates a row without reading it first. A fresh record is filled from the arguments, given
    ''' the target key and flagged as not new, so Save writes an UPDATE rather than an INSERT. Every
    ''' column is assigned from the parameters, CreatedOn and CreatedBy included, so callers must
    ''' pass the current values for anything that should stay unchanged.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ProfessorSumario As Integer, ByVal varFk_Professor As Integer, ByVal varDataSumario As DateTime, ByVal varFk_TempoLectivoTurma As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Modulo As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As DateTime, ByVal varFk_OfertaTurnoModulo As Integer, ByVal varMateriaDaModulo As Boolean, ByVal varFk_ProfessorQueFoiSubstituido As Integer, ByVal varFk_ModuloQueFoiSubstituido As Integer, ByVal varFk_OfertaTurnoModuloSubstituido As Integer, ByVal varSumarioAulasConjuntas As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
        ' The parameterless constructor marks this record new and applies defaults; the new flag
        ' is reset below once the fields are in place.
        Dim item As New ProfessorSumarioModulo()

        ' The key that selects which row the save updates. It is the one column Insert never sets.
        item.Pk_ProfessorSumario = varPk_ProfessorSumario

        item.Fk_Professor = varFk_Professor

        item.DataSumario = varDataSumario

        item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma

        item.Fk_Turma = varFk_Turma

        item.Fk_Modulo = varFk_Modulo

        item.NumeroSumario = varNumeroSumario

        item.DescricaoSumario = varDescricaoSumario

        item.DataGravacao = varDataGravacao

        item.Fk_OfertaTurnoModulo = varFk_OfertaTurnoModulo

        item.MateriaDaModulo = varMateriaDaModulo

        item.Fk_ProfessorQueFoiSubstituido = varFk_ProfessorQueFoiSubstituido

        item.Fk_ModuloQueFoiSubstituido = varFk_ModuloQueFoiSubstituido

        item.Fk_OfertaTurnoModuloSubstituido = varFk_OfertaTurnoModuloSubstituido

        item.SumarioAulasConjuntas = varSumarioAulasConjuntas

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.HoraInicio = varHoraInicio

        item.HoraTermo = varHoraTermo

        ' Must come after the assignments and before Save. Without it the record keeps the new
        ' flag from the constructor, and Save would attempt an insert carrying an explicit key.
        item.IsNew = False

        ' User name chosen the same way as in Insert: the web request's user if one exists,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each accessor here returns a column by its position in the Add order of GetTableSchema:
    ''' PK_ProfessorSumario was added first, so it is index 0. Every accessor goes through Schema,
    ''' so the definition is built on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProfessorSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DataSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TempoLectivoTurmaColumn() As TableSchema.TableColumn
        Get
            ' FK_TempoLectivoTurma was the fourth column added, hence index 3.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DataGravacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_OfertaTurnoModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property MateriaDaModuloColumn() As TableSchema.TableColumn
        Get
            ' MateriaDaModulo was the eleventh column added, hence index 10.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorQueFoiSubstituidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloQueFoiSubstituidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_OfertaTurnoModuloSubstituidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property SumarioAulasConjuntasColumn() As TableSchema.TableColumn
        Get
            ' SumarioAulasConjuntas follows the three Substituido columns at 11 to 13, hence index
            ' 14.
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            ' HoraTermo is the last of the 21 columns added, hence index 20; adding a column after
            ' it would not disturb any existing index.
            Return Schema.Columns(20)
        End Get
    End Property

    ''' <summary>
    ''' Holds the database column names under property-style field names. Every GetColumnValue and
    ''' SetColumnValue call above passes one of these strings, so each must equal a ColumnName in
    ''' GetTableSchema. The fields are Shared but not ReadOnly, so reassigning one at run time would
    ''' redirect every property that uses it.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The string value, not the field name, is what must match the schema: the field is
        ''' spelled Pk_ but the column is "PK_ProfessorSumario", and the FK_ fields follow the same
        ''' casing.
        ''' </summary>
        Public Shared Pk_ProfessorSumario As String = "PK_ProfessorSumario"
        Public Shared Fk_Professor As String = "FK_Professor"
        Public Shared DataSumario As String = "DataSumario"
        Public Shared Fk_TempoLectivoTurma As String = "FK_TempoLectivoTurma"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared Fk_Modulo As String = "FK_Modulo"
        Public Shared NumeroSumario As String = "NumeroSumario"
        Public Shared DescricaoSumario As String = "DescricaoSumario"
        Public Shared DataGravacao As String = "DataGravacao"
        Public Shared Fk_OfertaTurnoModulo As String = "FK_OfertaTurnoModulo"
        Public Shared MateriaDaModulo As String = "MateriaDaModulo"
        Public Shared Fk_ProfessorQueFoiSubstituido As String = "FK_ProfessorQueFoiSubstituido"
        Public Shared Fk_ModuloQueFoiSubstituido As String = "FK_ModuloQueFoiSubstituido"
        Public Shared Fk_OfertaTurnoModuloSubstituido As String = "FK_OfertaTurnoModuloSubstituido"
        Public Shared SumarioAulasConjuntas As String = "SumarioAulasConjuntas"
        ''' <summary>
        ''' The audit column names are used as plain data columns by the properties above; this
        ''' class gives them no automatic handling.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"
    End Structure

#End Region

End Class
End Namespace
