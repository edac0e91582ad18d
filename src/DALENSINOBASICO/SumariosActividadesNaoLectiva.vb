' Maps one row of the P_SumariosActividadesNaoLectivas table, in the dbo schema on the
' SubSonicProviderEnsinoBasico provider, onto a SubSonic ActiveRecord object. GetTableSchema
' builds the table layout once in code, stores it as BaseSchema and registers it with the
' provider. Every constructor, the Schema accessor and CreateQuery reach that build through
' SetSQLProps, so the layout exists before any column is read or written. Each typed property
' reads and writes its column by the name held in the Columns structure, and every nullable
' non-string column has a companion HasValue flag. The shared Insert and Update helpers fill a
' fresh instance from their parameters and save it under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Serializable lets runtime formatters accept instances of this class. The XmlAttribute and
''' XmlIgnore markers on the properties separately decide what XmlSerializer writes.
''' </summary>
<Serializable()> _
Public Class SumariosActividadesNaoLectiva
    Inherits ActiveRecord(Of SumariosActividadesNaoLectiva)
#Region ". Default Settings ."
    ''' <summary>
    ''' constructor
    ''' </summary>
    Public Sub New()
        ' Every constructor calls SetSQLProps before anything else, so the shared schema is in
        ' place before defaults are applied or a row is loaded.
        SetSQLProps()
        InitSetDefaults()
        ' MarkNew flags the object as not yet stored, so a later Save inserts a row rather than
        ' updating one.
        MarkNew()
    End Sub

    ''' <summary>
    ''' This variant never calls SetDefaults. When useDatabaseDefaults is True it calls
    ''' ForceDefaults instead; when False no defaults are applied at all and columns stay unset
    ''' until assigned. In both cases the object is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper that gives the parameterless constructor and the loading constructors one
    ''' shared call site for the base class SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Unlike the parameterless constructor it does not
    ''' call MarkNew, so whether the object counts as new is left to LoadByKey. SetDefaults runs
    ''' before the load, so loaded values are written after the defaults, not the other way round.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue through LoadByParam. Pass one of the
    ''' strings in the Columns structure, such as Columns.Fk_Turma, because those match the
    ''' ColumnName values in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' The name and value go to LoadByParam unchanged. This constructor does not check that the
        ' name belongs to this table.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Protected and Shared so that both the instance constructors and the shared Schema accessor
    ''' can trigger schema construction. Repeated calls do little work, because GetTableSchema skips
    ''' the build once IsSchemaInitialized reports True.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region ". Schema Accessor ."
    ''' <summary>
    ''' Shared entry point for the table layout, used by CreateQuery and by every ...Column
    ''' accessor. It builds the schema on first access, so those members work before any instance
    ''' has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is only assigned at the end of GetTableSchema, so Nothing here means the
            ' layout has not been built yet.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the in-memory description of the table one column at a time and then publishes it.
    ''' The order of the Columns.Add calls fixes each column's index. The ...Column accessors near
    ''' the end of the class read columns by that position, from 0 for the primary key to 20 for
    ''' NumeracaoCanceladaPelaGestao.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Skips the whole build when the base class already reports the schema as initialized, so
        ' later constructions reuse the existing BaseSchema.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("P_SumariosActividadesNaoLectivas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' Index 0 is the only primary key column. AutoIncrement means the database supplies
            ' its value on insert. That is why Insert never assigns Pk_SumarioActividadeNaoLectiva
            ' and Update must.
            Dim colvarPkSumarioActividadeNaoLectiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkSumarioActividadeNaoLectiva.ColumnName = "PK_SumarioActividadeNaoLectiva"
            colvarPkSumarioActividadeNaoLectiva.DataType = DbType.Int32
            colvarPkSumarioActividadeNaoLectiva.MaxLength = 0
            colvarPkSumarioActividadeNaoLectiva.AutoIncrement = True
            colvarPkSumarioActividadeNaoLectiva.IsNullable = False
            colvarPkSumarioActividadeNaoLectiva.IsPrimaryKey = True
            colvarPkSumarioActividadeNaoLectiva.IsForeignKey = False
            colvarPkSumarioActividadeNaoLectiva.IsReadOnly = False
            schema.Columns.Add(colvarPkSumarioActividadeNaoLectiva)

            ' Index 1. Its ColumnName ends in a lowercase "unused", and
            ' Columns.Fk_ProfessorActividadeNaoLectiva_Unused repeats that exact spelling, so a
            ' rename must change both.
            Dim colvarFkProfessorActividadeNaoLectiva_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkProfessorActividadeNaoLectiva_Unused.ColumnName = "FK_ProfessorActividadeNaoLectiva_unused"
            colvarFkProfessorActividadeNaoLectiva_Unused.DataType = DbType.Int32
            colvarFkProfessorActividadeNaoLectiva_Unused.MaxLength = 0
            colvarFkProfessorActividadeNaoLectiva_Unused.AutoIncrement = False
            colvarFkProfessorActividadeNaoLectiva_Unused.IsNullable = True
            colvarFkProfessorActividadeNaoLectiva_Unused.IsPrimaryKey = False
            colvarFkProfessorActividadeNaoLectiva_Unused.IsForeignKey = False
            colvarFkProfessorActividadeNaoLectiva_Unused.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessorActividadeNaoLectiva_Unused)

            ' From index 2 onward every column is nullable. Each Date, Integer and Boolean column
            ' gets a HasValue companion property below; the String columns have no companion.
            Dim colvarDataSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataSumario.ColumnName = "DataSumario"
            colvarDataSumario.DataType = DbType.DateTime
            colvarDataSumario.MaxLength = 0
            colvarDataSumario.AutoIncrement = False
            colvarDataSumario.IsNullable = True
            colvarDataSumario.IsPrimaryKey = False
            colvarDataSumario.IsForeignKey = False
            colvarDataSumario.IsReadOnly = False
            schema.Columns.Add(colvarDataSumario)

            Dim colvarNumeroSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroSumario.ColumnName = "NumeroSumario"
            colvarNumeroSumario.DataType = DbType.Int32
            colvarNumeroSumario.MaxLength = 0
            colvarNumeroSumario.AutoIncrement = False
            colvarNumeroSumario.IsNullable = True
            colvarNumeroSumario.IsPrimaryKey = False
            colvarNumeroSumario.IsForeignKey = False
            colvarNumeroSumario.IsReadOnly = False
            schema.Columns.Add(colvarNumeroSumario)

            ' Index 4. MaxLength is set to Int32.MaxValue, so no practical length bound is
            ' recorded for the summary text. Compare the 255, 50 and 8000 limits on the other
            ' AnsiString columns.
            Dim colvarDescricaoSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricaoSumario.ColumnName = "DescricaoSumario"
            colvarDescricaoSumario.DataType = DbType.AnsiString
            colvarDescricaoSumario.MaxLength = 2147483647
            colvarDescricaoSumario.AutoIncrement = False
            colvarDescricaoSumario.IsNullable = True
            colvarDescricaoSumario.IsPrimaryKey = False
            colvarDescricaoSumario.IsForeignKey = False
            colvarDescricaoSumario.IsReadOnly = False
            schema.Columns.Add(colvarDescricaoSumario)

            Dim colvarDataGravacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataGravacao.ColumnName = "DataGravacao"
            colvarDataGravacao.DataType = DbType.DateTime
            colvarDataGravacao.MaxLength = 0
            colvarDataGravacao.AutoIncrement = False
            colvarDataGravacao.IsNullable = True
            colvarDataGravacao.IsPrimaryKey = False
            colvarDataGravacao.IsForeignKey = False
            colvarDataGravacao.IsReadOnly = False
            schema.Columns.Add(colvarDataGravacao)

            ' Indexes 6 to 9 are CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. Insert and
            ' Update assign all four from their arguments along with every other column.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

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

            ' Index 10, an integer with no range check anywhere in this class. A null reads back
            ' as 0 through TempoLectivo.
            Dim colvarTempoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTempoLectivo.ColumnName = "TempoLectivo"
            colvarTempoLectivo.DataType = DbType.Int32
            colvarTempoLectivo.MaxLength = 0
            colvarTempoLectivo.AutoIncrement = False
            colvarTempoLectivo.IsNullable = True
            colvarTempoLectivo.IsPrimaryKey = False
            colvarTempoLectivo.IsForeignKey = False
            colvarTempoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarTempoLectivo)

            ' HoraInicio and HoraTermo, at indexes 11 and 12, are stored as AnsiString of at most
            ' 50 characters. The class does no time parsing and no ordering check between them.
            Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False
            schema.Columns.Add(colvarHoraTermo)

            ' Indexes 13 to 15. IsForeignKey is False here, as it is for every column in this
            ' schema, so the schema records no relation to other tables. Any link exists only in
            ' how callers use the integer values.
            Dim colvarFkActividadeNaoLectiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkActividadeNaoLectiva.ColumnName = "FK_ActividadeNaoLectiva"
            colvarFkActividadeNaoLectiva.DataType = DbType.Int32
            colvarFkActividadeNaoLectiva.MaxLength = 0
            colvarFkActividadeNaoLectiva.AutoIncrement = False
            colvarFkActividadeNaoLectiva.IsNullable = True
            colvarFkActividadeNaoLectiva.IsPrimaryKey = False
            colvarFkActividadeNaoLectiva.IsForeignKey = False
            colvarFkActividadeNaoLectiva.IsReadOnly = False
            schema.Columns.Add(colvarFkActividadeNaoLectiva)

            Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkProfessor.ColumnName = "FK_Professor"
            colvarFkProfessor.DataType = DbType.Int32
            colvarFkProfessor.MaxLength = 0
            colvarFkProfessor.AutoIncrement = False
            colvarFkProfessor.IsNullable = True
            colvarFkProfessor.IsPrimaryKey = False
            colvarFkProfessor.IsForeignKey = False
            colvarFkProfessor.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessor)

            Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkTurma.ColumnName = "FK_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkTurma)

            ' Index 16. The class stores and returns this as one string of up to 8000 characters,
            ' with no splitting or validation.
            Dim colvarAlunosInscritos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAlunosInscritos.ColumnName = "AlunosInscritos"
            colvarAlunosInscritos.DataType = DbType.AnsiString
            colvarAlunosInscritos.MaxLength = 8000
            colvarAlunosInscritos.AutoIncrement = False
            colvarAlunosInscritos.IsNullable = True
            colvarAlunosInscritos.IsPrimaryKey = False
            colvarAlunosInscritos.IsForeignKey = False
            colvarAlunosInscritos.IsReadOnly = False
            schema.Columns.Add(colvarAlunosInscritos)

            ' Index 17, a second nullable integer separate from the one at index 1. Each has its
            ' own property, and Insert and Update write both.
            Dim colvarFkProfessorActividadeNaoLectiva_New As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkProfessorActividadeNaoLectiva_New.ColumnName = "FK_ProfessorActividadeNaoLectiva_New"
            colvarFkProfessorActividadeNaoLectiva_New.DataType = DbType.Int32
            colvarFkProfessorActividadeNaoLectiva_New.MaxLength = 0
            colvarFkProfessorActividadeNaoLectiva_New.AutoIncrement = False
            colvarFkProfessorActividadeNaoLectiva_New.IsNullable = True
            colvarFkProfessorActividadeNaoLectiva_New.IsPrimaryKey = False
            colvarFkProfessorActividadeNaoLectiva_New.IsForeignKey = False
            colvarFkProfessorActividadeNaoLectiva_New.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessorActividadeNaoLectiva_New)

            Dim colvarAplicacaoOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAplicacaoOrigem.ColumnName = "AplicacaoOrigem"
            colvarAplicacaoOrigem.DataType = DbType.Int32
            colvarAplicacaoOrigem.MaxLength = 0
            colvarAplicacaoOrigem.AutoIncrement = False
            colvarAplicacaoOrigem.IsNullable = True
            colvarAplicacaoOrigem.IsPrimaryKey = False
            colvarAplicacaoOrigem.IsForeignKey = False
            colvarAplicacaoOrigem.IsReadOnly = False
            schema.Columns.Add(colvarAplicacaoOrigem)

            ' Indexes 19 and 20 are nullable Boolean columns. Their getters return False for null,
            ' so the HasValue properties are the only way to tell an unset flag from an explicit
            ' False.
            Dim colvarSemNumeracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSemNumeracao.ColumnName = "SemNumeracao"
            colvarSemNumeracao.DataType = DbType.Boolean
            colvarSemNumeracao.MaxLength = 0
            colvarSemNumeracao.AutoIncrement = False
            colvarSemNumeracao.IsNullable = True
            colvarSemNumeracao.IsPrimaryKey = False
            colvarSemNumeracao.IsForeignKey = False
            colvarSemNumeracao.IsReadOnly = False
            schema.Columns.Add(colvarSemNumeracao)

            Dim colvarNumeracaoCanceladaPelaGestao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeracaoCanceladaPelaGestao.ColumnName = "NumeracaoCanceladaPelaGestao"
            colvarNumeracaoCanceladaPelaGestao.DataType = DbType.Boolean
            colvarNumeracaoCanceladaPelaGestao.MaxLength = 0
            colvarNumeracaoCanceladaPelaGestao.AutoIncrement = False
            colvarNumeracaoCanceladaPelaGestao.IsNullable = True
            colvarNumeracaoCanceladaPelaGestao.IsPrimaryKey = False
            colvarNumeracaoCanceladaPelaGestao.IsForeignKey = False
            colvarNumeracaoCanceladaPelaGestao.IsReadOnly = False
            schema.Columns.Add(colvarNumeracaoCanceladaPelaGestao)

            ' Assigning BaseSchema is what lets the Schema accessor and IsSchemaInitialized see
            ' the build as done. The AddSchema call that follows registers the same object with
            ' the provider under the table name used above.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_SumariosActividadesNaoLectivas", schema)
        End If
    End Sub
#End Region

#Region ". Query Accessor ."
    ''' <summary>
    ''' Starts a SubSonic Query bound to this table. It goes through Schema rather than BaseSchema,
    ''' so the layout is built even if no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region ". Map To Property ."
    ''' <summary>
    ''' Primary key, read directly as Integer with no null check, because the schema declares this
    ''' column non-nullable. XmlSerializer writes it as an attribute under the name given here.
    ''' </summary>
    <XmlAttribute("Pk_SumarioActividadeNaoLectiva")> _
    Public Property Pk_SumarioActividadeNaoLectiva As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_SumarioActividadeNaoLectiva)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_SumarioActividadeNaoLectiva, value)
        End Set
    End Property

    ''' <summary>
    ''' This is the nullable Integer pattern used throughout. The value is first read as Integer?
    ''' and only read as Integer when it is not Nothing, so a null column comes back as 0. Example:
    ''' a null column yields 0 here and False from the matching HasValue property; a stored 12
    ''' yields 12 and True.
    ''' </summary>
    <XmlAttribute("Fk_ProfessorActividadeNaoLectiva_Unused")> _
    Public Property Fk_ProfessorActividadeNaoLectiva_Unused As Integer
        Get
            ' The column is read twice: once to test for Nothing, and once for the typed value.
            ' CType(Nothing, Integer) evaluates to 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_ProfessorActividadeNaoLectiva_Unused) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.Fk_ProfessorActividadeNaoLectiva_Unused))
        End Get
        Set(ByVal value As Integer)
            ' Assigning here always writes a concrete integer, so this property alone cannot store
            ' null. Set the HasValue property to False to clear the column.
            SetColumnValue(Columns.Fk_ProfessorActividadeNaoLectiva_Unused, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companions are XmlIgnore, so XML output carries only the main property. There a
    ''' null column appears as its default value, which is 0 for this one.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProfessorActividadeNaoLectiva_UnusedHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_ProfessorActividadeNaoLectiva_Unused) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' This local holds True when the column is currently null. It lets the True branch
            ' below act only on a null column.
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorActividadeNaoLectiva_Unused) Is Nothing
            ' False clears the column to null. True writes 0 only when the column is null and
            ' otherwise leaves it alone. Example: with a stored 7, setting True keeps 7; with
            ' null, the column becomes 0.
            If (value = False) Then
                SetColumnValue(Columns.Fk_ProfessorActividadeNaoLectiva_Unused, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.Fk_ProfessorActividadeNaoLectiva_Unused, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the nullable Date pattern. A null column reads back as the fixed DateTime
    ''' constructed in the getter instead of Nothing. Check DataSumarioHasValue to tell that value
    ''' from a real one.
    ''' </summary>
    <XmlAttribute("DataSumario")> _
    Public Property DataSumario As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.DataSumario) Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), GetColumnValue(Of Date)(Columns.DataSumario))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataSumario, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataSumarioHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.DataSumario) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Date?)(Columns.DataSumario) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.DataSumario, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                ' Setting HasValue to True on a null date writes the same fixed DateTime that the
                ' getter returns for null. Reading DataSumario gives the same value before and
                ' after; only DataSumarioHasValue changes.
                SetColumnValue(Columns.DataSumario, New DateTime(1900, 1, 1, 0, 0, 0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null reads as 0, so through this property a summary numbered 0 and a summary with no
    ''' number look the same.
    ''' </summary>
    <XmlAttribute("NumeroSumario")> _
    Public Property NumeroSumario As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.NumeroSumario) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.NumeroSumario))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroSumario, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroSumarioHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.NumeroSumario) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.NumeroSumario) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.NumeroSumario, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.NumeroSumario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no null handling and no companion flag. The value passes through
    ''' GetColumnValue and SetColumnValue unchanged.
    ''' </summary>
    <XmlAttribute("DescricaoSumario")> _
    Public Property DescricaoSumario As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoSumario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoSumario, value)
        End Set
    End Property

    <XmlAttribute("DataGravacao")> _
    Public Property DataGravacao As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.DataGravacao) Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), GetColumnValue(Of Date)(Columns.DataGravacao))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataGravacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataGravacaoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.DataGravacao) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Date?)(Columns.DataGravacao) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.DataGravacao, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.DataGravacao, New DateTime(1900, 1, 1, 0, 0, 0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedOn and ModifiedOn follow the same nullable Date pattern as DataSumario, including the
    ''' fixed DateTime returned for null.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), GetColumnValue(Of Date)(Columns.CreatedOn))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1, 0, 0, 0))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Limited to 255 characters in the schema. Insert and Update set it from their arguments
    ''' before Save is given the current user name.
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), GetColumnValue(Of Date)(Columns.ModifiedOn))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1, 0, 0, 0))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("TempoLectivo")> _
    Public Property TempoLectivo As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.TempoLectivo) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.TempoLectivo))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TempoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TempoLectivoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.TempoLectivo) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.TempoLectivo) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.TempoLectivo, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.TempoLectivo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned and stored as plain text, so the time format is entirely up to callers.
    ''' </summary>
    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    <XmlAttribute("HoraTermo")> _
    Public Property HoraTermo As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraTermo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraTermo, value)
        End Set
    End Property

    ''' <summary>
    ''' A 0 here can mean a null column, so check Fk_ActividadeNaoLectivaHasValue before treating
    ''' the value as a key.
    ''' </summary>
    <XmlAttribute("Fk_ActividadeNaoLectiva")> _
    Public Property Fk_ActividadeNaoLectiva As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_ActividadeNaoLectiva) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.Fk_ActividadeNaoLectiva))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ActividadeNaoLectiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ActividadeNaoLectivaHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_ActividadeNaoLectiva) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_ActividadeNaoLectiva) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.Fk_ActividadeNaoLectiva, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.Fk_ActividadeNaoLectiva, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Professor")> _
    Public Property Fk_Professor As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.Fk_Professor))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ProfessorHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.Fk_Professor, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.Fk_Professor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.Fk_Turma))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passed through as a single string. The getter and setter add no handling beyond the schema's
    ''' 8000-character limit.
    ''' </summary>
    <XmlAttribute("AlunosInscritos")> _
    Public Property AlunosInscritos As String
        Get
            Return GetColumnValue(Of String)(Columns.AlunosInscritos)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AlunosInscritos, value)
        End Set
    End Property

    <XmlAttribute("Fk_ProfessorActividadeNaoLectiva_New")> _
    Public Property Fk_ProfessorActividadeNaoLectiva_New As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_ProfessorActividadeNaoLectiva_New) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.Fk_ProfessorActividadeNaoLectiva_New))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ProfessorActividadeNaoLectiva_New, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ProfessorActividadeNaoLectiva_NewHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_ProfessorActividadeNaoLectiva_New) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorActividadeNaoLectiva_New) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.Fk_ProfessorActividadeNaoLectiva_New, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.Fk_ProfessorActividadeNaoLectiva_New, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AplicacaoOrigem")> _
    Public Property AplicacaoOrigem As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AplicacaoOrigem) Is Nothing, CType(Nothing, Integer), GetColumnValue(Of Integer)(Columns.AplicacaoOrigem))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AplicacaoOrigem, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AplicacaoOrigemHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AplicacaoOrigem) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Integer?)(Columns.AplicacaoOrigem) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.AplicacaoOrigem, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.AplicacaoOrigem, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the nullable Boolean pattern. CType(Nothing, Boolean) is False, so a null column and
    ''' an explicit False read the same. SemNumeracaoHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("SemNumeracao")> _
    Public Property SemNumeracao As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.SemNumeracao) Is Nothing, CType(Nothing, Boolean), GetColumnValue(Of Boolean)(Columns.SemNumeracao))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.SemNumeracao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SemNumeracaoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.SemNumeracao) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Boolean?)(Columns.SemNumeracao) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.SemNumeracao, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                ' For Boolean columns, setting HasValue to True on a null column writes False.
                ' That is the value the getter already reported, so only the null state changes.
                SetColumnValue(Columns.SemNumeracao, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable Boolean behaviour as SemNumeracao. Use NumeracaoCanceladaPelaGestaoHasValue to
    ''' tell null from False.
    ''' </summary>
    <XmlAttribute("NumeracaoCanceladaPelaGestao")> _
    Public Property NumeracaoCanceladaPelaGestao As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.NumeracaoCanceladaPelaGestao) Is Nothing, CType(Nothing, Boolean), GetColumnValue(Of Boolean)(Columns.NumeracaoCanceladaPelaGestao))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NumeracaoCanceladaPelaGestao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeracaoCanceladaPelaGestaoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.NumeracaoCanceladaPelaGestao) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isNotNull As Boolean = GetColumnValue(Of Boolean?)(Columns.NumeracaoCanceladaPelaGestao) Is Nothing
            If (value = False) Then
                SetColumnValue(Columns.NumeracaoCanceladaPelaGestao, Nothing)
            ElseIf (value = True AndAlso isNotNull) Then
                SetColumnValue(Columns.NumeracaoCanceladaPelaGestao, False)
            End If
        End Set
    End Property

#End Region

#Region "Shared Methods"
    ''' <summary>
    ''' Creates and saves a new row in one call. Every column except the primary key is assigned, so
    ''' nullable Integer, Date and Boolean columns are always stored with a concrete value (0, the
    ''' passed date, or False), never null. To store nulls, use an instance and its HasValue
    ''' properties. The database produces the key because the column is AutoIncrement.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ProfessorActividadeNaoLectiva_Unused As Integer, ByVal varDataSumario As Date, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varTempoLectivo As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_ActividadeNaoLectiva As Integer, ByVal varFk_Professor As Integer, ByVal varFk_Turma As Integer, ByVal varAlunosInscritos As String, ByVal varFk_ProfessorActividadeNaoLectiva_New As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varSemNumeracao As Boolean, ByVal varNumeracaoCanceladaPelaGestao As Boolean)
        ' The parameterless constructor applies defaults and marks the item new, so the Save below
        ' inserts.
        Dim item As SumariosActividadesNaoLectiva = New SumariosActividadesNaoLectiva()

        item.Fk_ProfessorActividadeNaoLectiva_Unused = varFk_ProfessorActividadeNaoLectiva_Unused
        item.DataSumario = varDataSumario
        item.NumeroSumario = varNumeroSumario
        item.DescricaoSumario = varDescricaoSumario
        item.DataGravacao = varDataGravacao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.TempoLectivo = varTempoLectivo
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Fk_ActividadeNaoLectiva = varFk_ActividadeNaoLectiva
        item.Fk_Professor = varFk_Professor
        item.Fk_Turma = varFk_Turma
        item.AlunosInscritos = varAlunosInscritos
        item.Fk_ProfessorActividadeNaoLectiva_New = varFk_ProfessorActividadeNaoLectiva_New
        item.AplicacaoOrigem = varAplicacaoOrigem
        item.SemNumeracao = varSemNumeracao
        item.NumeracaoCanceladaPelaGestao = varNumeracaoCanceladaPelaGestao

        ' Chooses the name passed to Save. Inside a web request this is the request's user;
        ' otherwise it is the identity of the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row identified by varPk_SumarioActividadeNaoLectiva with all the supplied
    ''' values, without loading it first. Every column, including CreatedOn and CreatedBy, takes its
    ''' argument value. Callers must pass the current values for anything they do not mean to
    ''' change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_SumarioActividadeNaoLectiva As Integer, ByVal varFk_ProfessorActividadeNaoLectiva_Unused As Integer, ByVal varDataSumario As Date, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varTempoLectivo As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_ActividadeNaoLectiva As Integer, ByVal varFk_Professor As Integer, ByVal varFk_Turma As Integer, ByVal varAlunosInscritos As String, ByVal varFk_ProfessorActividadeNaoLectiva_New As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varSemNumeracao As Boolean, ByVal varNumeracaoCanceladaPelaGestao As Boolean)
        Dim item As SumariosActividadesNaoLectiva = New SumariosActividadesNaoLectiva()

        ' The key is the one value Insert has no counterpart for. It identifies the row this Save
        ' writes to.
        item.Pk_SumarioActividadeNaoLectiva = varPk_SumarioActividadeNaoLectiva
        item.Fk_ProfessorActividadeNaoLectiva_Unused = varFk_ProfessorActividadeNaoLectiva_Unused
        item.DataSumario = varDataSumario
        item.NumeroSumario = varNumeroSumario
        item.DescricaoSumario = varDescricaoSumario
        item.DataGravacao = varDataGravacao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.TempoLectivo = varTempoLectivo
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Fk_ActividadeNaoLectiva = varFk_ActividadeNaoLectiva
        item.Fk_Professor = varFk_Professor
        item.Fk_Turma = varFk_Turma
        item.AlunosInscritos = varAlunosInscritos
        item.Fk_ProfessorActividadeNaoLectiva_New = varFk_ProfessorActividadeNaoLectiva_New
        item.AplicacaoOrigem = varAplicacaoOrigem
        item.SemNumeracao = varSemNumeracao
        item.NumeracaoCanceladaPelaGestao = varNumeracaoCanceladaPelaGestao
        ' The parameterless constructor marked the object new. Clearing IsNew makes Save update
        ' the row whose key was set above instead of inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region ". Columns Struct ."
    ''' <summary>
    ''' Shared typed accessors that look up each column object by position in Schema.Columns. Each
    ''' index must match the order of the Add calls in GetTableSchema, so inserting or reordering a
    ''' column there shifts every index after it. Example: Fk_TurmaColumn reads index 15, the
    ''' sixteenth column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_SumarioActividadeNaoLectivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorActividadeNaoLectiva_UnusedColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DataSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataGravacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property TempoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ActividadeNaoLectivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property AlunosInscritosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorActividadeNaoLectiva_NewColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property AplicacaoOrigemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property SemNumeracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property NumeracaoCanceladaPelaGestaoColumn() As TableSchema.TableColumn
        Get
            ' Index 20 is the last of the 21 columns added in GetTableSchema. A column appended
            ' there would take index 21.
            Return Schema.Columns(20)
        End Get
    End Property


    ''' <summary>
    ''' Column names as strings, used as the keys for GetColumnValue and SetColumnValue and by
    ''' callers of LoadByParam. Each must spell the ColumnName set in GetTableSchema exactly the
    ''' same way, including prefixes such as FK_ and the lowercase _unused.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' These are Shared fields, neither Const nor ReadOnly. Assigning to one at run time would
        ''' change the column that every property using it addresses.
        ''' </summary>
        Public Shared Pk_SumarioActividadeNaoLectiva As String = "PK_SumarioActividadeNaoLectiva"
        Public Shared Fk_ProfessorActividadeNaoLectiva_Unused As String = "FK_ProfessorActividadeNaoLectiva_unused"
        Public Shared DataSumario As String = "DataSumario"
        Public Shared NumeroSumario As String = "NumeroSumario"
        Public Shared DescricaoSumario As String = "DescricaoSumario"
        Public Shared DataGravacao As String = "DataGravacao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared TempoLectivo As String = "TempoLectivo"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"
        Public Shared Fk_ActividadeNaoLectiva As String = "FK_ActividadeNaoLectiva"
        Public Shared Fk_Professor As String = "FK_Professor"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared AlunosInscritos As String = "AlunosInscritos"
        Public Shared Fk_ProfessorActividadeNaoLectiva_New As String = "FK_ProfessorActividadeNaoLectiva_New"
        Public Shared AplicacaoOrigem As String = "AplicacaoOrigem"
        Public Shared SemNumeracao As String = "SemNumeracao"
        Public Shared NumeracaoCanceladaPelaGestao As String = "NumeracaoCanceladaPelaGestao"
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and every name field
        ''' above is Shared. This field is what lets the structure compile.
        ''' </summary>
        Dim x As Integer
    End Structure
#End Region
End Class
End Namespace
