' Maps one row of the D_HabilitacoesDisciplinasNotasArt table onto an object through the SubSonic
' ActiveRecord base class. The row holds a discipline name, six short text grade fields, four
' nullable integer links and audit stamps. A shared schema is built once, when it is first needed,
' and registered with the named provider. That first need can come from any constructor, the
' Schema property, CreateQuery or a typed column accessor, and every column read and write then
' goes through that schema. Typed properties turn nullable integer and date columns into plain
' values with fallbacks, and paired HasValue flags expose or restore the null. Static Insert and
' Update fill a fresh instance from flat arguments and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_HabilitacoesDisciplinasNotasArt table.
    ''' </summary>
    <Serializable()> _
    Public Class HabilitacoesDisciplinasNotasArt
        Inherits ActiveRecord(Of HabilitacoesDisciplinasNotasArt)


#Region "Constructors"

        ''' <summary>
        ''' Path for a brand-new row. The schema is set up first because every later step works
        ''' through it. MarkNew flags the object so that a later Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults is applied. When it is False, neither
        ''' ForceDefaults nor SetDefaults runs here, unlike the parameterless constructor, so the
        ''' fields keep whatever state the base class gives them. Either way the object is marked
        ''' new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper over the inherited SetDefaults, shared by the parameterless, key and
        ''' column-value constructors.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Unlike the other constructors it never
        ''' calls MarkNew, so the object's state comes entirely from LoadByKey. Defaults are set
        ''' before the load, so any column the load fills replaces them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one column against a value. The column is named by its database
        ''' spelling, as held in the Columns structure; for example, Columns.Fk_Disciplina holds
        ''' FK_Disciplina.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point that every constructor calls first. It only forwards to
        ''' GetTableSchema, whose own guard makes repeated calls cheap.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Props"

        ''' <summary>
        ''' Builds the schema lazily the first time it is read. This lets shared members such as
        ''' CreateQuery and the typed column accessors work even before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is shared across all instances, so after the first build this check
                ' goes straight to the return.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column list once and stores it as BaseSchema, then registers it with the
        ''' provider so that queries on the table name can find it. The order of the Columns.Add
        ''' calls is a contract: the typed column accessors read Schema.Columns by position.
        ''' Inserting or reordering a column here shifts every later index.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' The guard skips the rebuild once the schema is initialised, even though every
            ' constructor reaches this point.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_HabilitacoesDisciplinasNotasArt", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts with an empty collection, to which the eighteen column definitions below
                ' are appended in order.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPkHabilitacoesDisciplinasNotasArt As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Position 0 is the key: an auto-increment Int32 that cannot be null, so its value
                ' on insert comes from the database. The column is spelled PK_ here and in the
                ' Columns structure, while the property uses Pk_.
                colvarPkHabilitacoesDisciplinasNotasArt.ColumnName = "PK_HabilitacoesDisciplinasNotasArt"
                colvarPkHabilitacoesDisciplinasNotasArt.DataType = DbType.Int32
                colvarPkHabilitacoesDisciplinasNotasArt.MaxLength = 0
                colvarPkHabilitacoesDisciplinasNotasArt.AutoIncrement = True
                colvarPkHabilitacoesDisciplinasNotasArt.IsNullable = False
                colvarPkHabilitacoesDisciplinasNotasArt.IsPrimaryKey = True
                colvarPkHabilitacoesDisciplinasNotasArt.IsForeignKey = False
                colvarPkHabilitacoesDisciplinasNotasArt.IsReadOnly = False

                schemaTable.Columns.Add(colvarPkHabilitacoesDisciplinasNotasArt)

                ' Position 1. Like the other Int32 link columns here, it is nullable and its
                ' IsForeignKey flag is False. The schema therefore records no relation despite the
                ' FK_ prefix, and the property maps null to 0.
                Dim colvarFkHabilitacoesSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkHabilitacoesSecundario.ColumnName = "FK_Habilitacoes_Secundario"
                colvarFkHabilitacoesSecundario.DataType = DbType.Int32
                colvarFkHabilitacoesSecundario.MaxLength = 0
                colvarFkHabilitacoesSecundario.AutoIncrement = False
                colvarFkHabilitacoesSecundario.IsNullable = True
                colvarFkHabilitacoesSecundario.IsPrimaryKey = False
                colvarFkHabilitacoesSecundario.IsForeignKey = False
                colvarFkHabilitacoesSecundario.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkHabilitacoesSecundario)

                ' Position 2, FK_Disciplina, with the same nullable Int32 settings as position 1.
                Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkDisciplina.ColumnName = "FK_Disciplina"
                colvarFkDisciplina.DataType = DbType.Int32
                colvarFkDisciplina.MaxLength = 0
                colvarFkDisciplina.AutoIncrement = False
                colvarFkDisciplina.IsNullable = True
                colvarFkDisciplina.IsPrimaryKey = False
                colvarFkDisciplina.IsForeignKey = False
                colvarFkDisciplina.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkDisciplina)

                ' Position 3 is ANSI text of up to 255 characters; MaxLength carries that limit
                ' into the schema.
                Dim colvarNomeDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeDisciplina.ColumnName = "NomeDisciplina"
                colvarNomeDisciplina.DataType = DbType.AnsiString
                colvarNomeDisciplina.MaxLength = 255
                colvarNomeDisciplina.AutoIncrement = False
                colvarNomeDisciplina.IsNullable = True
                colvarNomeDisciplina.IsPrimaryKey = False
                colvarNomeDisciplina.IsForeignKey = False
                colvarNomeDisciplina.IsReadOnly = False

                schemaTable.Columns.Add(colvarNomeDisciplina)

                ' Positions 4 to 9 (Nota10, Nota11, Nota12, NotaPG, CIF, CFD) are nullable ANSI
                ' strings capped at 10 characters, so grades are kept as text rather than numbers.
                ' For example, Nota10 is added fifth and is therefore read back as
                ' Schema.Columns(4).
                Dim colvarNota10 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNota10.ColumnName = "Nota10"
                colvarNota10.DataType = DbType.AnsiString
                colvarNota10.MaxLength = 10
                colvarNota10.AutoIncrement = False
                colvarNota10.IsNullable = True
                colvarNota10.IsPrimaryKey = False
                colvarNota10.IsForeignKey = False
                colvarNota10.IsReadOnly = False

                schemaTable.Columns.Add(colvarNota10)

                Dim colvarNota11 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNota11.ColumnName = "Nota11"
                colvarNota11.DataType = DbType.AnsiString
                colvarNota11.MaxLength = 10
                colvarNota11.AutoIncrement = False
                colvarNota11.IsNullable = True
                colvarNota11.IsPrimaryKey = False
                colvarNota11.IsForeignKey = False
                colvarNota11.IsReadOnly = False

                schemaTable.Columns.Add(colvarNota11)

                Dim colvarNota12 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNota12.ColumnName = "Nota12"
                colvarNota12.DataType = DbType.AnsiString
                colvarNota12.MaxLength = 10
                colvarNota12.AutoIncrement = False
                colvarNota12.IsNullable = True
                colvarNota12.IsPrimaryKey = False
                colvarNota12.IsForeignKey = False
                colvarNota12.IsReadOnly = False

                schemaTable.Columns.Add(colvarNota12)

                Dim colvarNotaPG As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNotaPG.ColumnName = "NotaPG"
                colvarNotaPG.DataType = DbType.AnsiString
                colvarNotaPG.MaxLength = 10
                colvarNotaPG.AutoIncrement = False
                colvarNotaPG.IsNullable = True
                colvarNotaPG.IsPrimaryKey = False
                colvarNotaPG.IsForeignKey = False
                colvarNotaPG.IsReadOnly = False

                schemaTable.Columns.Add(colvarNotaPG)

                Dim colvarCif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' The database name is upper-case CIF, while the property and XML attribute use
                ' Cif; Columns.Cif holds the database spelling.
                colvarCif.ColumnName = "CIF"
                colvarCif.DataType = DbType.AnsiString
                colvarCif.MaxLength = 10
                colvarCif.AutoIncrement = False
                colvarCif.IsNullable = True
                colvarCif.IsPrimaryKey = False
                colvarCif.IsForeignKey = False
                colvarCif.IsReadOnly = False

                schemaTable.Columns.Add(colvarCif)

                Dim colvarCfd As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCfd.ColumnName = "CFD"
                colvarCfd.DataType = DbType.AnsiString
                colvarCfd.MaxLength = 10
                colvarCfd.AutoIncrement = False
                colvarCfd.IsNullable = True
                colvarCfd.IsPrimaryKey = False
                colvarCfd.IsForeignKey = False
                colvarCfd.IsReadOnly = False

                schemaTable.Columns.Add(colvarCfd)

                ' Positions 10 to 15 form three audit pairs. Each pair is a nullable DateTime
                ' followed by ANSI text of up to 250 characters for a user name.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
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
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                schemaTable.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarDeletedBy)

                ' Positions 16 and 17 are nullable Int32 columns appended after the audit block
                ' and spelled Fk_ rather than FK_. Their typed accessors use indexes 16 and 17.
                Dim colvarFkGrupoOpcaoDisciplinar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkGrupoOpcaoDisciplinar.ColumnName = "Fk_GrupoOpcaoDisciplinar"
                colvarFkGrupoOpcaoDisciplinar.DataType = DbType.Int32
                colvarFkGrupoOpcaoDisciplinar.MaxLength = 0
                colvarFkGrupoOpcaoDisciplinar.AutoIncrement = False
                colvarFkGrupoOpcaoDisciplinar.IsNullable = True
                colvarFkGrupoOpcaoDisciplinar.IsPrimaryKey = False
                colvarFkGrupoOpcaoDisciplinar.IsForeignKey = False
                colvarFkGrupoOpcaoDisciplinar.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkGrupoOpcaoDisciplinar)

                Dim colvarFkTipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkTipoDisciplina.ColumnName = "Fk_TipoDisciplina"
                colvarFkTipoDisciplina.DataType = DbType.Int32
                colvarFkTipoDisciplina.MaxLength = 0
                colvarFkTipoDisciplina.AutoIncrement = False
                colvarFkTipoDisciplina.IsNullable = True
                colvarFkTipoDisciplina.IsPrimaryKey = False
                colvarFkTipoDisciplina.IsForeignKey = False
                colvarFkTipoDisciplina.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkTipoDisciplina)

                ' After this assignment, BaseSchema is what the Schema property returns. The
                ' provider key on the next line is the same string passed to
                ' DataService.GetInstance above, so the two must change together.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesDisciplinasNotasArt", schemaTable)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a query bound to this table. Reading Schema here builds the schema first if no
        ''' instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        ''' <summary>
        ''' Exposes the key column without null handling, because the schema marks it non-nullable.
        ''' Update relies on setting this before Save to target an existing row.
        ''' </summary>
        <XmlAttribute("Pk_HabilitacoesDisciplinasNotasArt")> _
        Public Property Pk_HabilitacoesDisciplinasNotasArt() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesDisciplinasNotasArt)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_HabilitacoesDisciplinasNotasArt, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads the nullable column and turns null into 0, so this getter alone cannot tell a null
        ''' from a stored 0; Fk_Habilitacoes_SecundarioHasValue makes that distinction. The setter
        ''' stores the given Integer, so assigning through it never produces null.
        ''' </summary>
        <XmlAttribute("Fk_Habilitacoes_Secundario")> _
        Public Property Fk_Habilitacoes_Secundario() As Integer
            Get
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Habilitacoes_Secundario)
                ' For example, a row whose FK_Habilitacoes_Secundario is NULL returns 0, and a row
                ' holding 7 returns 7.
                If Not colValue.HasValue Then
                    Return 0
                Else
                    Return colValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Habilitacoes_Secundario, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output, so a null column appears in serialised XML
        ''' only as the attribute value 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_Habilitacoes_SecundarioHasValue() As Boolean
            Get
                ' True when the underlying column currently holds a value.
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Habilitacoes_Secundario) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Habilitacoes_Secundario)
                ' Setting False writes null into the column. Setting True writes 0 only when the
                ' column was null and leaves an existing value alone. For example: column null,
                ' set True, gives 0; column 5, set True, stays 5; column 5, set False, becomes
                ' null.
                If Not value Then
                    SetColumnValue(Columns.Fk_Habilitacoes_Secundario, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Habilitacoes_Secundario, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Applies the same null-to-0 mapping and HasValue pairing as Fk_Habilitacoes_Secundario,
        ''' here for the FK_Disciplina column.
        ''' </summary>
        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not colValue.HasValue Then
                    Return 0
                Else
                    Return colValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag for FK_Disciplina: False clears the column to null, and True fills in 0
        ''' only if it was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Text columns pass straight through: a null in the database stays Nothing here. This
        ''' property adds no length check against the 255-character limit in the schema.
        ''' </summary>
        <XmlAttribute("NomeDisciplina")> _
        Public Property NomeDisciplina() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeDisciplina)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeDisciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' The grade texts Nota10, Nota11, Nota12 and NotaPG are plain strings with no parsing or
        ''' range checks here; the schema caps each at 10 characters.
        ''' </summary>
        <XmlAttribute("Nota10")> _
        Public Property Nota10() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota10)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota10, value)
            End Set
        End Property

        <XmlAttribute("Nota11")> _
        Public Property Nota11() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota11)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota11, value)
            End Set
        End Property

        <XmlAttribute("Nota12")> _
        Public Property Nota12() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota12)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota12, value)
            End Set
        End Property

        <XmlAttribute("NotaPG")> _
        Public Property NotaPG() As String
            Get
                Return GetColumnValue(Of String)(Columns.NotaPG)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NotaPG, value)
            End Set
        End Property

        ''' <summary>
        ''' The XML attribute is Cif while the column is CIF; Columns.Cif supplies the column
        ''' spelling for both the read and the write.
        ''' </summary>
        <XmlAttribute("Cif")> _
        Public Property Cif() As String
            Get
                Return GetColumnValue(Of String)(Columns.Cif)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Cif, value)
            End Set
        End Property

        ''' <summary>
        ''' Same mapping for CFD: the property and XML attribute use Cfd, while Columns.Cfd carries
        ''' the upper-case database name.
        ''' </summary>
        <XmlAttribute("Cfd")> _
        Public Property Cfd() As String
            Get
                Return GetColumnValue(Of String)(Columns.Cfd)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Cfd, value)
            End Set
        End Property

        ''' <summary>
        ''' A null date comes back as the fixed sentinel DateTime built here, not Nothing. A caller
        ''' comparing against DateTime.MinValue will therefore not detect a missing date;
        ''' CreatedOnHasValue is the reliable test.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not colValue.HasValue Then
                    ' For example, a row whose CreatedOn is NULL yields this sentinel, and a row
                    ' holding a real timestamp yields that timestamp unchanged.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears CreatedOn to null. True on a null column stores the same sentinel the
        ''' getter already returns, so the getter's output does not change but the column is no
        ''' longer null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' User-name text of up to 250 characters in the schema. Insert and Update assign it from
        ''' their own argument, not from the name passed to Save.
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
        ''' ModifiedOn follows the same sentinel mapping as CreatedOn; read ModifiedOnHasValue to
        ''' tell a stored value from a missing one.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not colValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Toggles null on ModifiedOn by the same rule as CreatedOnHasValue: True stores the
        ''' sentinel only when the column was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And colValue Is Nothing Then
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
        ''' DeletedOn follows the sentinel rule. Because Insert and Update take a non-nullable
        ''' DateTime, rows written through them always receive a DeletedOn value, never null.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not colValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False and then saving clears DeletedOn to null, which the typed
        ''' DeletedOn setter cannot do.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 mapping for Fk_GrupoOpcaoDisciplinar; here the property name and the
        ''' database name share the Fk_ spelling.
        ''' </summary>
        <XmlAttribute("Fk_GrupoOpcaoDisciplinar")> _
        Public Property Fk_GrupoOpcaoDisciplinar() As Integer
            Get
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
                If Not colValue.HasValue Then
                    Return 0
                Else
                    Return colValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion null flag for Fk_GrupoOpcaoDisciplinar, kept out of XML like the other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
                If Not value Then
                    SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Null-to-0 mapping for the last column, Fk_TipoDisciplina.
        ''' </summary>
        <XmlAttribute("Fk_TipoDisciplina")> _
        Public Property Fk_TipoDisciplina() As Integer
            Get
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
                If Not colValue.HasValue Then
                    Return 0
                Else
                    Return colValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoDisciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion null flag for Fk_TipoDisciplina: False writes null, and True writes 0 only
        ''' over a null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TipoDisciplinaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoDisciplina) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoDisciplina, Nothing)
                ElseIf value And colValue Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoDisciplina, 0)
                End If
            End Set
        End Property


#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Creates and saves a new row from one argument per column, except the auto-increment key.
        ''' Every integer and date argument goes through the typed setters, so none of those columns
        ''' can end up null: passing 0 stores 0, and passing the date sentinel stores that date.
        ''' Audit name arguments are stored as given. The separate user name handed to Save comes
        ''' from the request under ASP.NET, or from the thread principal otherwise.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Habilitacoes_Secundario As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNota10 As String, ByVal varNota11 As String, ByVal varNota12 As String, ByVal varNotaPG As String, ByVal varCif As String, ByVal varCfd As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer)
            Dim item As HabilitacoesDisciplinasNotasArt = New HabilitacoesDisciplinasNotasArt()
            item.Fk_Habilitacoes_Secundario = varFk_Habilitacoes_Secundario
            item.Fk_Disciplina = varFk_Disciplina
            item.NomeDisciplina = varNomeDisciplina
            item.Nota10 = varNota10
            item.Nota11 = varNota11
            item.Nota12 = varNota12
            item.NotaPG = varNotaPG
            item.Cif = varCif
            item.Cfd = varCfd
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
            item.Fk_TipoDisciplina = varFk_TipoDisciplina
            ' HttpContext.Current is Nothing outside a web request, such as in a service or a
            ' test, so the thread's principal supplies the name there instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row without loading it first. A fresh object receives the key and
        ''' every column, then IsNew = False makes Save update the row with that key instead of
        ''' inserting one. Because all columns are assigned, fields the caller wants unchanged,
        ''' including CreatedOn and CreatedBy, must be passed with their current values or they are
        ''' replaced.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_HabilitacoesDisciplinasNotasArt As Integer, ByVal varFk_Habilitacoes_Secundario As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNota10 As String, ByVal varNota11 As String, ByVal varNota12 As String, ByVal varNotaPG As String, ByVal varCif As String, ByVal varCfd As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer)
            Dim item As HabilitacoesDisciplinasNotasArt = New HabilitacoesDisciplinasNotasArt()
            item.Pk_HabilitacoesDisciplinasNotasArt = varPk_HabilitacoesDisciplinasNotasArt
            item.Fk_Habilitacoes_Secundario = varFk_Habilitacoes_Secundario
            item.Fk_Disciplina = varFk_Disciplina
            item.NomeDisciplina = varNomeDisciplina
            item.Nota10 = varNota10
            item.Nota11 = varNota11
            item.Nota12 = varNota12
            item.NotaPG = varNotaPG
            item.Cif = varCif
            item.Cfd = varCfd
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
            item.Fk_TipoDisciplina = varFk_TipoDisciplina
            ' This must come after the key is set and before Save; otherwise the constructor's
            ' MarkNew would make Save insert a new row.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Returns position 0 of the schema, built lazily through Schema. Each typed column
        ''' accessor hard-codes its index, so the indexes must follow the order in which
        ''' GetTableSchema adds the columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacoesDisciplinasNotasArtColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Habilitacoes_SecundarioColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' Index 4 matches Nota10 as the fifth column added; the indexes from here to 9 follow the
        ''' grade columns in that order.
        ''' </summary>
        Public Shared ReadOnly Property Nota10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Nota11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Nota12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property NotaPGColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CifColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CfdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 10 to 15 cover the audit columns in the order added: CreatedOn, CreatedBy,
        ''' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 16 and 17 are the two columns appended last in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        ''' <summary>
        ''' Index 17 is the last of the eighteen columns; a column appended after it in
        ''' GetTableSchema would take index 18.
        ''' </summary>
        Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names as shared strings for GetColumnValue, SetColumnValue and
        ''' the column-value constructor. The field names follow the properties, while the string
        ''' values keep the database spelling; for example, Pk_HabilitacoesDisciplinasNotasArt maps
        ''' to PK_HabilitacoesDisciplinasNotasArt and Cif maps to CIF.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, so this field is
            ''' what lets a structure of otherwise Shared fields compile.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Changing any of these strings changes which column the matching property reads and
            ''' writes, since every GetColumnValue and SetColumnValue call is keyed by them.
            ''' </summary>
            Public Shared Pk_HabilitacoesDisciplinasNotasArt As String = "PK_HabilitacoesDisciplinasNotasArt"
            Public Shared Fk_Habilitacoes_Secundario As String = "FK_Habilitacoes_Secundario"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            Public Shared NomeDisciplina As String = "NomeDisciplina"
            Public Shared Nota10 As String = "Nota10"
            Public Shared Nota11 As String = "Nota11"
            Public Shared Nota12 As String = "Nota12"
            Public Shared NotaPG As String = "NotaPG"
            Public Shared Cif As String = "CIF"
            Public Shared Cfd As String = "CFD"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            ''' <summary>
            ''' These two use Fk_ in the database as well, unlike FK_Habilitacoes_Secundario and
            ''' FK_Disciplina above.
            ''' </summary>
            Public Shared Fk_GrupoOpcaoDisciplinar As String = "Fk_GrupoOpcaoDisciplinar"
            Public Shared Fk_TipoDisciplina As String = "Fk_TipoDisciplina"
        End Structure

#End Region

    End Class
End Namespace
