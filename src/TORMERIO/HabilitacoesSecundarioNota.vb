' Maps rows of the D_HabilitacoesSecundarioNotas table, reached through the
' SubSonicProviderIdentificacao data provider, onto a SubSonic ActiveRecord object that carries a
' subject name, per-year grade strings, exam flags, a final grade, a CIF number and audit fields.
' Every constructor first makes sure the shared table schema exists, then either marks the object
' as new or loads a row by key or by a column value. Typed properties read and write values
' through the database names held in the nested Columns structure. Each nullable non-string column
' also gets a companion HasValue property that separates a stored null from the fallback value the
' main getter returns. The shared Insert and Update helpers fill every column from their arguments
' and save under the current web or thread user name. The typed column accessors pick schema
' columns by position, so they depend on the order in which the schema adds them.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

  ''' <summary>
  ''' Marked Serializable, and each data property carries an XmlAttribute name, so a record can be
  ''' written as XML attributes. The HasValue companions are XmlIgnore, so serialized output holds
  ''' the getter's fallback value (0, False or 1 January 1900) for a null column, not the null
  ''' itself.
  ''' </summary>
  <Serializable()> _
  Public Class HabilitacoesSecundarioNota
    Inherits ActiveRecord(Of HabilitacoesSecundarioNota)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds an empty record meant for inserting. The schema is built before SetDefaults and
    ''' MarkNew so both work against a known column list. MarkNew flags the object as new, the flag
    ''' that Update later clears to switch Save from inserting to updating.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it asks
    ''' ForceDefaults for the database defaults; with False the columns stay as the base class
    ''' leaves them before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper over SetDefaults, called by every constructor except the Boolean one.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. Defaults are applied before LoadByKey so the
    ''' loaded values land on top of them. No MarkNew call here, unlike the two constructors meant
    ''' for new records.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue. Pass the database name as it appears in
    ''' the Columns structure, such as "CIF" or "FK_Disciplina", rather than the property name Cif
    ''' or Fk_Disciplina.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point for schema setup, called by every constructor and by the Schema property.
    ''' The IsSchemaInitialized guard inside GetTableSchema turns repeat calls into a no-op.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Built lazily: if no instance has been constructed yet, the first read from CreateQuery or
    ''' any typed column property builds the schema here before returning it.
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
    ''' Builds the column list once per type and skips the work when IsSchemaInitialized is already
    ''' set. Columns are added in a fixed order that the typed column properties rely on by index,
    ''' from 0 for the primary key to 24 for ConfigOferta. Inserting or reordering a column here
    ''' shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
      If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schemaTable As New TableSchema.Table("D_HabilitacoesSecundarioNotas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
        schemaTable.Columns = New TableSchema.TableColumnCollection()
        schemaTable.SchemaName = "dbo"
        'columns

        Dim colvarPkHabilitacoesSecundarioNotas As New TableSchema.TableColumn(schemaTable)
        ' The identity key is auto-incremented and non-nullable. Insert therefore leaves it unset
        ' for the database to assign, and Update sets it to choose which row to write.
        colvarPkHabilitacoesSecundarioNotas.ColumnName = "PK_HabilitacoesSecundarioNotas"
        colvarPkHabilitacoesSecundarioNotas.DataType = DbType.Int32
        colvarPkHabilitacoesSecundarioNotas.MaxLength = 0
        colvarPkHabilitacoesSecundarioNotas.AutoIncrement = True
        colvarPkHabilitacoesSecundarioNotas.IsNullable = False
        colvarPkHabilitacoesSecundarioNotas.IsPrimaryKey = True
        colvarPkHabilitacoesSecundarioNotas.IsForeignKey = False
        colvarPkHabilitacoesSecundarioNotas.IsReadOnly = False
        schemaTable.Columns.Add(colvarPkHabilitacoesSecundarioNotas)

        ' First of four Int32 reference columns. All are nullable, and none is flagged
        ' IsForeignKey in this schema, so the schema itself records no link to another table.
        Dim colvarFkHabilitacoesSecundario As New TableSchema.TableColumn(schemaTable)
        colvarFkHabilitacoesSecundario.ColumnName = "FK_HabilitacoesSecundario"
        colvarFkHabilitacoesSecundario.DataType = DbType.Int32
        colvarFkHabilitacoesSecundario.MaxLength = 0
        colvarFkHabilitacoesSecundario.AutoIncrement = False
        colvarFkHabilitacoesSecundario.IsNullable = True
        colvarFkHabilitacoesSecundario.IsPrimaryKey = False
        colvarFkHabilitacoesSecundario.IsForeignKey = False
        colvarFkHabilitacoesSecundario.IsReadOnly = False
        schemaTable.Columns.Add(colvarFkHabilitacoesSecundario)

        Dim colvarFkDisciplina As New TableSchema.TableColumn(schemaTable)
        colvarFkDisciplina.ColumnName = "FK_Disciplina"
        colvarFkDisciplina.DataType = DbType.Int32
        colvarFkDisciplina.MaxLength = 0
        colvarFkDisciplina.AutoIncrement = False
        colvarFkDisciplina.IsNullable = True
        colvarFkDisciplina.IsPrimaryKey = False
        colvarFkDisciplina.IsForeignKey = False
        colvarFkDisciplina.IsReadOnly = False
        schemaTable.Columns.Add(colvarFkDisciplina)

        Dim colvarNomeDisciplina As New TableSchema.TableColumn(schemaTable)
        colvarNomeDisciplina.ColumnName = "NomeDisciplina"
        ' AnsiString is non-Unicode text, and 255 is the length limit this schema records for the
        ' subject name.
        colvarNomeDisciplina.DataType = DbType.AnsiString
        colvarNomeDisciplina.MaxLength = 255
        colvarNomeDisciplina.AutoIncrement = False
        colvarNomeDisciplina.IsNullable = True
        colvarNomeDisciplina.IsPrimaryKey = False
        colvarNomeDisciplina.IsForeignKey = False
        colvarNomeDisciplina.IsReadOnly = False
        schemaTable.Columns.Add(colvarNomeDisciplina)

        Dim colvarNota10Ano As New TableSchema.TableColumn(schemaTable)
        colvarNota10Ano.ColumnName = "Nota10Ano"
        ' Grades are kept as text of up to 50 characters rather than as numbers, so nothing in
        ' this class parses or range-checks them. CIF is the only numeric score column.
        colvarNota10Ano.DataType = DbType.AnsiString
        colvarNota10Ano.MaxLength = 50
        colvarNota10Ano.AutoIncrement = False
        colvarNota10Ano.IsNullable = True
        colvarNota10Ano.IsPrimaryKey = False
        colvarNota10Ano.IsForeignKey = False
        colvarNota10Ano.IsReadOnly = False
        schemaTable.Columns.Add(colvarNota10Ano)

        Dim colvarNota11Ano As New TableSchema.TableColumn(schemaTable)
        colvarNota11Ano.ColumnName = "Nota11Ano"
        colvarNota11Ano.DataType = DbType.AnsiString
        colvarNota11Ano.MaxLength = 50
        colvarNota11Ano.AutoIncrement = False
        colvarNota11Ano.IsNullable = True
        colvarNota11Ano.IsPrimaryKey = False
        colvarNota11Ano.IsForeignKey = False
        colvarNota11Ano.IsReadOnly = False
        schemaTable.Columns.Add(colvarNota11Ano)

        Dim colvarNota12Ano As New TableSchema.TableColumn(schemaTable)
        colvarNota12Ano.ColumnName = "Nota12Ano"
        colvarNota12Ano.DataType = DbType.AnsiString
        colvarNota12Ano.MaxLength = 50
        colvarNota12Ano.AutoIncrement = False
        colvarNota12Ano.IsNullable = True
        colvarNota12Ano.IsPrimaryKey = False
        colvarNota12Ano.IsForeignKey = False
        colvarNota12Ano.IsReadOnly = False
        schemaTable.Columns.Add(colvarNota12Ano)

        Dim colvarNotaExame As New TableSchema.TableColumn(schemaTable)
        colvarNotaExame.ColumnName = "NotaExame"
        colvarNotaExame.DataType = DbType.AnsiString
        colvarNotaExame.MaxLength = 50
        colvarNotaExame.AutoIncrement = False
        colvarNotaExame.IsNullable = True
        colvarNotaExame.IsPrimaryKey = False
        colvarNotaExame.IsForeignKey = False
        colvarNotaExame.IsReadOnly = False
        schemaTable.Columns.Add(colvarNotaExame)

        Dim colvarRegistoManual As New TableSchema.TableColumn(schemaTable)
        colvarRegistoManual.ColumnName = "RegistoManual"
        ' Nullable Boolean. Its getter turns null into False, and RegistoManualHasValue tells the
        ' two apart.
        colvarRegistoManual.DataType = DbType.Boolean
        colvarRegistoManual.MaxLength = 0
        colvarRegistoManual.AutoIncrement = False
        colvarRegistoManual.IsNullable = True
        colvarRegistoManual.IsPrimaryKey = False
        colvarRegistoManual.IsForeignKey = False
        colvarRegistoManual.IsReadOnly = False
        schemaTable.Columns.Add(colvarRegistoManual)

        Dim colvarNotaFinal As New TableSchema.TableColumn(schemaTable)
        colvarNotaFinal.ColumnName = "NotaFinal"
        colvarNotaFinal.DataType = DbType.AnsiString
        colvarNotaFinal.MaxLength = 50
        colvarNotaFinal.AutoIncrement = False
        colvarNotaFinal.IsNullable = True
        colvarNotaFinal.IsPrimaryKey = False
        colvarNotaFinal.IsForeignKey = False
        colvarNotaFinal.IsReadOnly = False
        schemaTable.Columns.Add(colvarNotaFinal)

        Dim colvarDataConclusao As New TableSchema.TableColumn(schemaTable)
        colvarDataConclusao.ColumnName = "DataConclusao"
        ' Nullable date. Its getter turns null into 1 January 1900, so that date is
        ' indistinguishable from null unless DataConclusaoHasValue is checked.
        colvarDataConclusao.DataType = DbType.DateTime
        colvarDataConclusao.MaxLength = 0
        colvarDataConclusao.AutoIncrement = False
        colvarDataConclusao.IsNullable = True
        colvarDataConclusao.IsPrimaryKey = False
        colvarDataConclusao.IsForeignKey = False
        colvarDataConclusao.IsReadOnly = False
        schemaTable.Columns.Add(colvarDataConclusao)

        Dim colvarConclusao As New TableSchema.TableColumn(schemaTable)
        colvarConclusao.ColumnName = "Conclusao"
        colvarConclusao.DataType = DbType.AnsiString
        colvarConclusao.MaxLength = 50
        colvarConclusao.AutoIncrement = False
        colvarConclusao.IsNullable = True
        colvarConclusao.IsPrimaryKey = False
        colvarConclusao.IsForeignKey = False
        colvarConclusao.IsReadOnly = False
        schemaTable.Columns.Add(colvarConclusao)

        Dim colvarFkGrupoOpcaoDisciplinar As New TableSchema.TableColumn(schemaTable)
        colvarFkGrupoOpcaoDisciplinar.ColumnName = "FK_GrupoOpcaoDisciplinar"
        ' Like the other two Int32 reference columns, a null here reads back as 0 through the
        ' property.
        colvarFkGrupoOpcaoDisciplinar.DataType = DbType.Int32
        colvarFkGrupoOpcaoDisciplinar.MaxLength = 0
        colvarFkGrupoOpcaoDisciplinar.AutoIncrement = False
        colvarFkGrupoOpcaoDisciplinar.IsNullable = True
        colvarFkGrupoOpcaoDisciplinar.IsPrimaryKey = False
        colvarFkGrupoOpcaoDisciplinar.IsForeignKey = False
        colvarFkGrupoOpcaoDisciplinar.IsReadOnly = False
        schemaTable.Columns.Add(colvarFkGrupoOpcaoDisciplinar)

        Dim colvarFkTipoDisciplina As New TableSchema.TableColumn(schemaTable)
        colvarFkTipoDisciplina.ColumnName = "FK_TipoDisciplina"
        colvarFkTipoDisciplina.DataType = DbType.Int32
        colvarFkTipoDisciplina.MaxLength = 0
        colvarFkTipoDisciplina.AutoIncrement = False
        colvarFkTipoDisciplina.IsNullable = True
        colvarFkTipoDisciplina.IsPrimaryKey = False
        colvarFkTipoDisciplina.IsForeignKey = False
        colvarFkTipoDisciplina.IsReadOnly = False
        schemaTable.Columns.Add(colvarFkTipoDisciplina)

        Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
        colvarCreatedOn.ColumnName = "CreatedOn"
        ' Start of the four audit columns. Insert and Update take their values from arguments like
        ' any other column.
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = False
        colvarCreatedOn.IsNullable = True
        colvarCreatedOn.IsPrimaryKey = False
        colvarCreatedOn.IsForeignKey = False
        colvarCreatedOn.IsReadOnly = False
        schemaTable.Columns.Add(colvarCreatedOn)

        Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 50
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        schemaTable.Columns.Add(colvarCreatedBy)

        Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = False
        colvarModifiedOn.IsNullable = True
        colvarModifiedOn.IsPrimaryKey = False
        colvarModifiedOn.IsForeignKey = False
        colvarModifiedOn.IsReadOnly = False
        schemaTable.Columns.Add(colvarModifiedOn)

        Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 50
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        schemaTable.Columns.Add(colvarModifiedBy)

        Dim colvarCif As New TableSchema.TableColumn(schemaTable)
        colvarCif.ColumnName = "CIF"
        ' The stored name is upper-case CIF, while the property and the Columns field are spelled
        ' Cif. Both the Double type and nullability carry into the Cif property's 0 fallback.
        colvarCif.DataType = DbType.Double
        colvarCif.MaxLength = 0
        colvarCif.AutoIncrement = False
        colvarCif.IsNullable = True
        colvarCif.IsPrimaryKey = False
        colvarCif.IsForeignKey = False
        colvarCif.IsReadOnly = False
        schemaTable.Columns.Add(colvarCif)

        Dim colvarCompCurricular As New TableSchema.TableColumn(schemaTable)
        colvarCompCurricular.ColumnName = "CompCurricular"
        colvarCompCurricular.DataType = DbType.Boolean
        colvarCompCurricular.MaxLength = 0
        colvarCompCurricular.AutoIncrement = False
        colvarCompCurricular.IsNullable = True
        colvarCompCurricular.IsPrimaryKey = False
        colvarCompCurricular.IsForeignKey = False
        colvarCompCurricular.IsReadOnly = False
        schemaTable.Columns.Add(colvarCompCurricular)

        Dim colvarExame10Ano As New TableSchema.TableColumn(schemaTable)
        colvarExame10Ano.ColumnName = "Exame10Ano"
        ' Start of three per-year exam flags plus ExameExterno, all nullable Booleans that read
        ' back as False when null.
        colvarExame10Ano.DataType = DbType.Boolean
        colvarExame10Ano.MaxLength = 0
        colvarExame10Ano.AutoIncrement = False
        colvarExame10Ano.IsNullable = True
        colvarExame10Ano.IsPrimaryKey = False
        colvarExame10Ano.IsForeignKey = False
        colvarExame10Ano.IsReadOnly = False
        schemaTable.Columns.Add(colvarExame10Ano)

        Dim colvarExame11Ano As New TableSchema.TableColumn(schemaTable)
        colvarExame11Ano.ColumnName = "Exame11Ano"
        colvarExame11Ano.DataType = DbType.Boolean
        colvarExame11Ano.MaxLength = 0
        colvarExame11Ano.AutoIncrement = False
        colvarExame11Ano.IsNullable = True
        colvarExame11Ano.IsPrimaryKey = False
        colvarExame11Ano.IsForeignKey = False
        colvarExame11Ano.IsReadOnly = False
        schemaTable.Columns.Add(colvarExame11Ano)

        Dim colvarExame12Ano As New TableSchema.TableColumn(schemaTable)
        colvarExame12Ano.ColumnName = "Exame12Ano"
        colvarExame12Ano.DataType = DbType.Boolean
        colvarExame12Ano.MaxLength = 0
        colvarExame12Ano.AutoIncrement = False
        colvarExame12Ano.IsNullable = True
        colvarExame12Ano.IsPrimaryKey = False
        colvarExame12Ano.IsForeignKey = False
        colvarExame12Ano.IsReadOnly = False
        schemaTable.Columns.Add(colvarExame12Ano)

        Dim colvarExameExterno As New TableSchema.TableColumn(schemaTable)
        colvarExameExterno.ColumnName = "ExameExterno"
        colvarExameExterno.DataType = DbType.Boolean
        colvarExameExterno.MaxLength = 0
        colvarExameExterno.AutoIncrement = False
        colvarExameExterno.IsNullable = True
        colvarExameExterno.IsPrimaryKey = False
        colvarExameExterno.IsForeignKey = False
        colvarExameExterno.IsReadOnly = False
        schemaTable.Columns.Add(colvarExameExterno)

        Dim colvarConfigOferta As New TableSchema.TableColumn(schemaTable)
        colvarConfigOferta.ColumnName = "ConfigOferta"
        colvarConfigOferta.DataType = DbType.AnsiString
        ' The longest text column, up to 8000 non-Unicode characters. Its value is stored as
        ' given, with no parsing here.
        colvarConfigOferta.MaxLength = 8000
        colvarConfigOferta.AutoIncrement = False
        colvarConfigOferta.IsNullable = True
        colvarConfigOferta.IsPrimaryKey = False
        colvarConfigOferta.IsForeignKey = False
        colvarConfigOferta.IsReadOnly = False
        schemaTable.Columns.Add(colvarConfigOferta)

        ' BaseSchema is assigned before the provider registration, so Schema returns this table
        ' from here on. Registering it under the table name lets queries on that provider find the
        ' column definitions.
        BaseSchema = schemaTable
        ' add this schema to the provider
        ' so we can query it later
        DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesSecundarioNotas", schemaTable)
      End If
    End Sub

    ''' <summary>
    ''' Each call returns a new Query bound to the shared schema. Reading Schema builds that schema
    ''' first if nothing else has.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
      Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The column is non-nullable, so this property has no HasValue companion and no fallback in
    ''' its getter.
    ''' </summary>
    <XmlAttribute("Pk_HabilitacoesSecundarioNotas")>
    Public Property Pk_HabilitacoesSecundarioNotas As Integer
      Get
        Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesSecundarioNotas)
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Pk_HabilitacoesSecundarioNotas, value)
      End Set
    End Property

    <XmlAttribute("Fk_HabilitacoesSecundario")>
    Public Property Fk_HabilitacoesSecundario As Integer
      Get
        ' A null column reads as 0, so a stored 0 and a null look the same here;
        ' Fk_HabilitacoesSecundarioHasValue separates them. GetColumnValue runs twice, once for
        ' the null test and once for the value.
        Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario))
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_HabilitacoesSecundario, value)
      End Set
    End Property

    ''' <summary>
    ''' Setting False writes null. Setting True writes 0 only when the column is currently null; a
    ''' column already holding, say, 42 keeps 42. Example: on a null column, set True, then
    ''' Fk_HabilitacoesSecundario reads 0 and this property reads True.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_HabilitacoesSecundarioHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        ' The current value is read before deciding, so that True never overwrites an existing
        ' number.
        Dim isNull As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario)
        If Not value Then
          SetColumnValue(Columns.Fk_HabilitacoesSecundario, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Fk_HabilitacoesSecundario, 0)
        End If
      End Set
    End Property

    <XmlAttribute("Fk_Disciplina")>
    Public Property Fk_Disciplina As Integer
      Get
        ' Same null-to-0 fallback as Fk_HabilitacoesSecundario.
        Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina))
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_Disciplina, value)
      End Set
    End Property

    ''' <summary>
    ''' Same rules as Fk_HabilitacoesSecundarioHasValue: False stores null, and True stores 0 only
    ''' if the column was null.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_DisciplinaHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
        If Not value Then
          SetColumnValue(Columns.Fk_Disciplina, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Fk_Disciplina, 0)
        End If
      End Set
    End Property

    <XmlAttribute("NomeDisciplina")>
    Public Property NomeDisciplina As String
      Get
        ' Text columns need no fallback: a null column comes back as Nothing, so callers must be
        ' ready for Nothing rather than an empty string.
        Return GetColumnValue(Of String)(Columns.NomeDisciplina)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.NomeDisciplina, value)
      End Set
    End Property

    <XmlAttribute("Nota10Ano")>
    Public Property Nota10Ano As String
      Get
        ' Grade text is returned exactly as stored, with no trimming or number conversion.
        Return GetColumnValue(Of String)(Columns.Nota10Ano)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Nota10Ano, value)
      End Set
    End Property

    <XmlAttribute("Nota11Ano")>
    Public Property Nota11Ano As String
      Get
        Return GetColumnValue(Of String)(Columns.Nota11Ano)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Nota11Ano, value)
      End Set
    End Property

    <XmlAttribute("Nota12Ano")>
    Public Property Nota12Ano As String
      Get
        Return GetColumnValue(Of String)(Columns.Nota12Ano)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Nota12Ano, value)
      End Set
    End Property

    <XmlAttribute("NotaExame")>
    Public Property NotaExame As String
      Get
        Return GetColumnValue(Of String)(Columns.NotaExame)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.NotaExame, value)
      End Set
    End Property

    <XmlAttribute("RegistoManual")>
    Public Property RegistoManual As Boolean
      Get
        ' A null column reads as False, so unset and explicitly False look alike here.
        Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual))
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.RegistoManual, value)
      End Set
    End Property

    ''' <summary>
    ''' False stores null. True stores False only when the column was null, so an existing True
    ''' survives setting this to True.
    ''' </summary>
    <XmlIgnore()>
    Public Property RegistoManualHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
        If Not value Then
          SetColumnValue(Columns.RegistoManual, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.RegistoManual, False)
        End If
      End Set
    End Property

    <XmlAttribute("NotaFinal")>
    Public Property NotaFinal As String
      Get
        Return GetColumnValue(Of String)(Columns.NotaFinal)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.NotaFinal, value)
      End Set
    End Property

    <XmlAttribute("DataConclusao")>
    Public Property DataConclusao As DateTime
      Get
        ' A null column reads as 1 January 1900. Example: a row with no completion date gives
        ' 1900-01-01 here and False from DataConclusaoHasValue.
        Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao))
      End Get
      Set(ByVal value As DateTime)
        SetColumnValue(Columns.DataConclusao, value)
      End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores 1 January 1900, after which DataConclusao reads that
    ''' date and this property reads True. Setting False restores null.
    ''' </summary>
    <XmlIgnore()>
    Public Property DataConclusaoHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
        If Not value Then
          SetColumnValue(Columns.DataConclusao, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.DataConclusao, New DateTime(1900, 1, 1))
        End If
      End Set
    End Property

    <XmlAttribute("Conclusao")>
    Public Property Conclusao As String
      Get
        Return GetColumnValue(Of String)(Columns.Conclusao)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Conclusao, value)
      End Set
    End Property

    <XmlAttribute("Fk_GrupoOpcaoDisciplinar")>
    Public Property Fk_GrupoOpcaoDisciplinar As Integer
      Get
        ' Null reads as 0, following the same pattern as the other reference columns.
        Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar))
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, value)
      End Set
    End Property

    ''' <summary>
    ''' False stores null, and True stores 0 only if the column was null.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_GrupoOpcaoDisciplinarHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
        If Not value Then
          SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, 0)
        End If
      End Set
    End Property

    <XmlAttribute("Fk_TipoDisciplina")>
    Public Property Fk_TipoDisciplina As Integer
      Get
        ' Null reads as 0.
        Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina))
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_TipoDisciplina, value)
      End Set
    End Property

    ''' <summary>
    ''' Same null switching as the other integer HasValue properties.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_TipoDisciplinaHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
        If Not value Then
          SetColumnValue(Columns.Fk_TipoDisciplina, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Fk_TipoDisciplina, 0)
        End If
      End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
      Get
        ' A null creation date reads as 1 January 1900, the same fallback DataConclusao uses.
        Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn))
      End Get
      Set(ByVal value As DateTime)
        SetColumnValue(Columns.CreatedOn, value)
      End Set
    End Property

    ''' <summary>
    ''' True on a null column stores 1 January 1900, and False stores null.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
        If Not value Then
          SetColumnValue(Columns.CreatedOn, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
        End If
      End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
      Get
        ' Returns Nothing when the column is null.
        Return GetColumnValue(Of String)(Columns.CreatedBy)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.CreatedBy, value)
      End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
      Get
        ' A null modification date reads as 1 January 1900.
        Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn))
      End Get
      Set(ByVal value As DateTime)
        SetColumnValue(Columns.ModifiedOn, value)
      End Set
    End Property

    ''' <summary>
    ''' Same switching as CreatedOnHasValue.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
        If Not value Then
          SetColumnValue(Columns.ModifiedOn, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
        End If
      End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
      Get
        Return GetColumnValue(Of String)(Columns.ModifiedBy)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.ModifiedBy, value)
      End Set
    End Property

    <XmlAttribute("Cif")>
    Public Property Cif As Double
      Get
        ' A null CIF reads as 0, so a real score of 0 can only be told apart through CifHasValue.
        Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Cif) Is Nothing, 0, GetColumnValue(Of Nullable(Of Double))(Columns.Cif))
      End Get
      Set(ByVal value As Double)
        SetColumnValue(Columns.Cif, value)
      End Set
    End Property

    ''' <summary>
    ''' False stores null. True stores 0 only when the column was null, so an existing score such as
    ''' 14.5 is kept.
    ''' </summary>
    <XmlIgnore()>
    Public Property CifHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Double))(Columns.Cif) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Cif)
        If Not value Then
          SetColumnValue(Columns.Cif, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Cif, 0)
        End If
      End Set
    End Property

    <XmlAttribute("CompCurricular")>
    Public Property CompCurricular As Boolean
      Get
        ' Null reads as False.
        Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.CompCurricular) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.CompCurricular))
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.CompCurricular, value)
      End Set
    End Property

    ''' <summary>
    ''' True stores False only over a null, and False stores null.
    ''' </summary>
    <XmlIgnore()>
    Public Property CompCurricularHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.CompCurricular) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.CompCurricular)
        If Not value Then
          SetColumnValue(Columns.CompCurricular, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.CompCurricular, False)
        End If
      End Set
    End Property

    <XmlAttribute("Exame10Ano")>
    Public Property Exame10Ano As Boolean
      Get
        ' Null reads as False. The three year flags and ExameExterno behave identically.
        Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame10Ano) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame10Ano))
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.Exame10Ano, value)
      End Set
    End Property

    ''' <summary>
    ''' Same switching as the other Boolean HasValue properties.
    ''' </summary>
    <XmlIgnore()>
    Public Property Exame10AnoHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame10Ano) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame10Ano)
        If Not value Then
          SetColumnValue(Columns.Exame10Ano, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Exame10Ano, False)
        End If
      End Set
    End Property

    <XmlAttribute("Exame11Ano")>
    Public Property Exame11Ano As Boolean
      Get
        ' Null reads as False.
        Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame11Ano) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame11Ano))
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.Exame11Ano, value)
      End Set
    End Property

    ''' <summary>
    ''' Same switching as Exame10AnoHasValue.
    ''' </summary>
    <XmlIgnore()>
    Public Property Exame11AnoHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame11Ano) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame11Ano)
        If Not value Then
          SetColumnValue(Columns.Exame11Ano, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Exame11Ano, False)
        End If
      End Set
    End Property

    <XmlAttribute("Exame12Ano")>
    Public Property Exame12Ano As Boolean
      Get
        ' Null reads as False.
        Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame12Ano) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame12Ano))
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.Exame12Ano, value)
      End Set
    End Property

    ''' <summary>
    ''' Same switching as Exame10AnoHasValue.
    ''' </summary>
    <XmlIgnore()>
    Public Property Exame12AnoHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame12Ano) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Exame12Ano)
        If Not value Then
          SetColumnValue(Columns.Exame12Ano, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.Exame12Ano, False)
        End If
      End Set
    End Property

    <XmlAttribute("ExameExterno")>
    Public Property ExameExterno As Boolean
      Get
        ' Null reads as False.
        Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.ExameExterno) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.ExameExterno))
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.ExameExterno, value)
      End Set
    End Property

    ''' <summary>
    ''' Same switching as Exame10AnoHasValue.
    ''' </summary>
    <XmlIgnore()>
    Public Property ExameExternoHasValue As Boolean
      Get
        Return Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.ExameExterno) Is Nothing)
      End Get
      Set(ByVal value As Boolean)
        Dim isNull As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExameExterno)
        If Not value Then
          SetColumnValue(Columns.ExameExterno, Nothing)
        ElseIf value And isNull Is Nothing Then
          SetColumnValue(Columns.ExameExterno, False)
        End If
      End Set
    End Property

    <XmlAttribute("ConfigOferta")>
    Public Property ConfigOferta As String
      Get
        ' Returns Nothing for a null column. The schema allows up to 8000 characters.
        Return GetColumnValue(Of String)(Columns.ConfigOferta)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.ConfigOferta, value)
      End Set
    End Property
    ''' <summary>
    ''' Creates a new record from every non-key column and saves it, leaving the key to the
    ''' database. The nullable integer, Boolean, date and Double columns are set through
    ''' non-nullable parameters, so a row inserted here never holds null in them; only the string
    ''' arguments can carry Nothing. For example, passing Nothing for varDataConclusao stores
    ''' DateTime.MinValue, not null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_HabilitacoesSecundario As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNota10Ano As String, ByVal varNota11Ano As String, ByVal varNota12Ano As String, ByVal varNotaExame As String, ByVal varRegistoManual As Boolean, ByVal varNotaFinal As String, ByVal varDataConclusao As DateTime, ByVal varConclusao As String, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varCif As Double, ByVal varCompCurricular As Boolean, ByVal varExame10Ano As Boolean, ByVal varExame11Ano As Boolean, ByVal varExame12Ano As Boolean, ByVal varExameExterno As Boolean, ByVal varConfigOferta As String)
      Dim item As New HabilitacoesSecundarioNota()

      item.Fk_HabilitacoesSecundario = varFk_HabilitacoesSecundario
      item.Fk_Disciplina = varFk_Disciplina
      item.NomeDisciplina = varNomeDisciplina
      item.Nota10Ano = varNota10Ano
      item.Nota11Ano = varNota11Ano
      item.Nota12Ano = varNota12Ano
      item.NotaExame = varNotaExame
      item.RegistoManual = varRegistoManual
      item.NotaFinal = varNotaFinal
      item.DataConclusao = varDataConclusao
      item.Conclusao = varConclusao
      item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
      item.Fk_TipoDisciplina = varFk_TipoDisciplina
      item.CreatedOn = varCreatedOn
      item.CreatedBy = varCreatedBy
      item.ModifiedOn = varModifiedOn
      item.ModifiedBy = varModifiedBy
      item.Cif = varCif
      item.CompCurricular = varCompCurricular
      item.Exame10Ano = varExame10Ano
      item.Exame11Ano = varExame11Ano
      item.Exame12Ano = varExame12Ano
      item.ExameExterno = varExameExterno
      item.ConfigOferta = varConfigOferta

      ' Save gets the signed-in web user's name when running inside an HTTP request, and the
      ' current thread principal's name otherwise.
      If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub

    ''' <summary>
    ''' Writes an existing row without reading it first. A fresh object receives the key and every
    ''' column from the arguments, so a caller must pass the current value of any column it does not
    ''' mean to change, including the creation audit fields.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_HabilitacoesSecundarioNotas As Integer, ByVal varFk_HabilitacoesSecundario As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNota10Ano As String, ByVal varNota11Ano As String, ByVal varNota12Ano As String, ByVal varNotaExame As String, ByVal varRegistoManual As Boolean, ByVal varNotaFinal As String, ByVal varDataConclusao As DateTime, ByVal varConclusao As String, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varCif As Double, ByVal varCompCurricular As Boolean, ByVal varExame10Ano As Boolean, ByVal varExame11Ano As Boolean, ByVal varExame12Ano As Boolean, ByVal varExameExterno As Boolean, ByVal varConfigOferta As String)
      Dim item As New HabilitacoesSecundarioNota()

      ' The key identifies which row the save targets. It is the one column Insert does not set.
      item.Pk_HabilitacoesSecundarioNotas = varPk_HabilitacoesSecundarioNotas
      item.Fk_HabilitacoesSecundario = varFk_HabilitacoesSecundario
      item.Fk_Disciplina = varFk_Disciplina
      item.NomeDisciplina = varNomeDisciplina
      item.Nota10Ano = varNota10Ano
      item.Nota11Ano = varNota11Ano
      item.Nota12Ano = varNota12Ano
      item.NotaExame = varNotaExame
      item.RegistoManual = varRegistoManual
      item.NotaFinal = varNotaFinal
      item.DataConclusao = varDataConclusao
      item.Conclusao = varConclusao
      item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
      item.Fk_TipoDisciplina = varFk_TipoDisciplina
      item.CreatedOn = varCreatedOn
      item.CreatedBy = varCreatedBy
      item.ModifiedOn = varModifiedOn
      item.ModifiedBy = varModifiedBy
      item.Cif = varCif
      item.CompCurricular = varCompCurricular
      item.Exame10Ano = varExame10Ano
      item.Exame11Ano = varExame11Ano
      item.Exame12Ano = varExame12Ano
      item.ExameExterno = varExameExterno
      item.ConfigOferta = varConfigOferta
      ' Must come after the constructor's MarkNew. Clearing IsNew makes Save treat the object as
      ' the existing row matched by the key rather than as a new insert.
      item.IsNew = False

      ' The user name is chosen the same way as in Insert.
      If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed accessor fetches a column by position, and the index must match the order
    ''' GetTableSchema adds columns. Index 0 is the identity key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_HabilitacoesSecundarioNotasColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property

    Public Shared ReadOnly Property Fk_HabilitacoesSecundarioColumn() As TableSchema.TableColumn
      Get
        ' Index 1 is the second column added, FK_HabilitacoesSecundario.
        Return Schema.Columns(1)
      End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property

    Public Shared ReadOnly Property NomeDisciplinaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property

    Public Shared ReadOnly Property Nota10AnoColumn() As TableSchema.TableColumn
      Get
        ' Indexes 4 to 7 are the four grade text columns, in the order 10, 11, 12 and exam.
        Return Schema.Columns(4)
      End Get
    End Property

    Public Shared ReadOnly Property Nota11AnoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property

    Public Shared ReadOnly Property Nota12AnoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property

    Public Shared ReadOnly Property NotaExameColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property

    Public Shared ReadOnly Property NotaFinalColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(9)
      End Get
    End Property

    Public Shared ReadOnly Property DataConclusaoColumn() As TableSchema.TableColumn
      Get
        ' Index 10 is DataConclusao because it is the eleventh column added, right after NotaFinal
        ' at 9.
        Return Schema.Columns(10)
      End Get
    End Property

    Public Shared ReadOnly Property ConclusaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(11)
      End Get
    End Property

    Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(12)
      End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(13)
      End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
      Get
        ' Indexes 14 to 17 are the audit columns: CreatedOn, CreatedBy, ModifiedOn, ModifiedBy.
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

    Public Shared ReadOnly Property CifColumn() As TableSchema.TableColumn
      Get
        ' Index 18 resolves to the column named CIF.
        Return Schema.Columns(18)
      End Get
    End Property

    Public Shared ReadOnly Property CompCurricularColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(19)
      End Get
    End Property

    Public Shared ReadOnly Property Exame10AnoColumn() As TableSchema.TableColumn
      Get
        ' Indexes 20 to 23 are the three year exam flags followed by ExameExterno.
        Return Schema.Columns(20)
      End Get
    End Property

    Public Shared ReadOnly Property Exame11AnoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(21)
      End Get
    End Property

    Public Shared ReadOnly Property Exame12AnoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(22)
      End Get
    End Property

    Public Shared ReadOnly Property ExameExternoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(23)
      End Get
    End Property

    Public Shared ReadOnly Property ConfigOfertaColumn() As TableSchema.TableColumn
      Get
        ' Last index, 24. A column appended at the end of GetTableSchema would take 25.
        Return Schema.Columns(24)
      End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the database column names that every property getter and setter passes to
    ''' GetColumnValue and SetColumnValue. Each string must be spelled exactly like the ColumnName
    ''' in GetTableSchema, which differs from the property names in places, such as PK_ and FK_
    ''' prefixes and CIF.
    ''' </summary>
    Public Structure Columns

      Public x As Integer
      ''' <summary>
      ''' Key column name, spelled PK_ here while the property uses Pk_.
      ''' </summary>
      Public Shared Pk_HabilitacoesSecundarioNotas As String = "PK_HabilitacoesSecundarioNotas"
      Public Shared Fk_HabilitacoesSecundario As String = "FK_HabilitacoesSecundario"
      Public Shared Fk_Disciplina As String = "FK_Disciplina"
      Public Shared NomeDisciplina As String = "NomeDisciplina"
      Public Shared Nota10Ano As String = "Nota10Ano"
      Public Shared Nota11Ano As String = "Nota11Ano"
      Public Shared Nota12Ano As String = "Nota12Ano"
      Public Shared NotaExame As String = "NotaExame"
      Public Shared RegistoManual As String = "RegistoManual"
      Public Shared NotaFinal As String = "NotaFinal"
      Public Shared DataConclusao As String = "DataConclusao"
      Public Shared Conclusao As String = "Conclusao"
      ''' <summary>
      ''' Spelled FK_ in the database, while the property and this field use Fk_.
      ''' </summary>
      Public Shared Fk_GrupoOpcaoDisciplinar As String = "FK_GrupoOpcaoDisciplinar"
      Public Shared Fk_TipoDisciplina As String = "FK_TipoDisciplina"
      Public Shared CreatedOn As String = "CreatedOn"
      Public Shared CreatedBy As String = "CreatedBy"
      Public Shared ModifiedOn As String = "ModifiedOn"
      Public Shared ModifiedBy As String = "ModifiedBy"
      ''' <summary>
      ''' Field and property are Cif, but the stored name is upper-case CIF.
      ''' </summary>
      Public Shared Cif As String = "CIF"
      Public Shared CompCurricular As String = "CompCurricular"
      Public Shared Exame10Ano As String = "Exame10Ano"
      Public Shared Exame11Ano As String = "Exame11Ano"
      Public Shared Exame12Ano As String = "Exame12Ano"
      Public Shared ExameExterno As String = "ExameExterno"
      ''' <summary>
      ''' Last column name, matching index 24 in the typed accessors.
      ''' </summary>
      Public Shared ConfigOferta As String = "ConfigOferta"
    End Structure

#End Region


  End Class

End Namespace
