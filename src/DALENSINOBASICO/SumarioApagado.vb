' Maps each row of the dbo.P_SumarioApagado table, reached through the
' SubSonicProviderEnsinoBasico data provider, to a SubSonic ActiveRecord object with one typed
' property per column. The table schema is built once in code, cached as the shared base schema
' and registered with the provider. The constructors, the Schema property and the indexed column
' accessors all trigger that build or depend on it. Nullable number, date and boolean columns are
' read through properties that turn NULL into a fixed value, and each has a HasValue property that
' reports or sets the NULL state. The shared Insert and Update methods fill a fresh object from
' their arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Marked Serializable so instances can go through .NET binary serialization. The XmlAttribute
    ''' markers below set the attribute names XmlSerializer uses. The HasValue properties are
    ''' XmlIgnore, so XML carries only the substituted values (0, 1 January 1900, False) and never
    ''' the NULL state; a NULL column that is serialized and read back becomes a stored substitute
    ''' value.
    ''' </summary>
    <Serializable()> _
    Public Class SumarioApagado
        Inherits ActiveRecord(Of SumarioApagado)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. The schema is ensured before any defaults are applied.
        ''' MarkNew then flags the object as new, so a later Save inserts it rather than updating.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates an unsaved record but chooses between ForceDefaults and no defaults at all.
        ''' Unlike the parameterless constructor it never calls InitSetDefaults, so with
        ''' useDatabaseDefaults False the object starts with no defaults applied.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)

            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper over the base class SetDefaults, shared by the parameterless, key and
        ''' column-value constructors so all three set defaults the same way.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value through LoadByKey. Defaults are set
        ''' first, and MarkNew is not called here, unlike the two constructors that build unsaved
        ''' records.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the record whose named column equals columnValue through LoadByParam. columnName
        ''' should be one of the strings in the Columns structure, which spell the column names
        ''' exactly as the schema defines them.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Only delegates to GetTableSchema. Every constructor calls it first, and the Schema
        ''' getter calls it on demand, so the schema exists before any column is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region
        ''' <summary>
        ''' Builds the schema lazily on first access. A shared caller such as CreateQuery or one of
        ''' the column accessors can run before any instance exists, so this getter cannot assume a
        ''' constructor has already called SetSQLProps.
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
        ''' Builds the table definition in code instead of reading it from the database. The order
        ''' of the Columns.Add calls fixes each column's index, and the accessors in the Columns
        ''' Struct region read Schema.Columns(0) to Schema.Columns(23) by position. Inserting,
        ''' removing or reordering a column here shifts every later accessor onto the wrong column.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' When IsSchemaInitialized already reports a schema, both the build and the provider
            ' registration are skipped, so repeated constructor calls do not rebuild or register
            ' again.
            If Not IsSchemaInitialized Then
                ' The table name and provider name here must agree with the AddSchema call at the
                ' end. The provider name is the key DataService uses to find the connection for
                ' this table.
                Dim tblSchema As New TableSchema.Table("P_SumarioApagado", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tblSchema.Columns = New TableSchema.TableColumnCollection

                ' Sets the owning database schema for the table.
                tblSchema.SchemaName = "dbo"
                ' Column 0 is the only column that is a primary key, auto-increment and
                ' non-nullable. Because the database generates it, Insert never sets
                ' Pk_SumarioApagado.
                Dim col0 As New TableSchema.TableColumn(tblSchema)
                col0.ColumnName = "PK_SumarioApagado"
                col0.DataType = DbType.Int32
                col0.MaxLength = 0
                ' AutoIncrement marks this as a value that the database supplies.
                col0.AutoIncrement = True
                col0.IsNullable = False
                col0.IsPrimaryKey = True
                col0.IsForeignKey = False
                col0.IsReadOnly = False
                tblSchema.Columns.Add(col0)
                ' Every column from here on is nullable. That is why the matching value-type
                ' properties read through Nullable and each has a HasValue companion. None of
                ' these columns is flagged IsForeignKey, whatever its FK_ prefix suggests.
                Dim col1 As New TableSchema.TableColumn(tblSchema)
                col1.ColumnName = "FK_ProfessorSumario"
                col1.DataType = DbType.Int32
                col1.MaxLength = 0
                col1.AutoIncrement = False
                col1.IsNullable = True
                col1.IsPrimaryKey = False
                col1.IsForeignKey = False
                col1.IsReadOnly = False
                tblSchema.Columns.Add(col1)
                Dim col2 As New TableSchema.TableColumn(tblSchema)
                col2.ColumnName = "FK_Professor"
                col2.DataType = DbType.Int32
                col2.MaxLength = 0
                col2.AutoIncrement = False
                col2.IsNullable = True
                col2.IsPrimaryKey = False
                col2.IsForeignKey = False
                col2.IsReadOnly = False
                tblSchema.Columns.Add(col2)
                Dim col3 As New TableSchema.TableColumn(tblSchema)
                col3.ColumnName = "DataSumario"
                ' First DateTime column. DateTime, Int32 and Boolean columns all use MaxLength 0
                ' because they have no length.
                col3.DataType = DbType.DateTime
                col3.MaxLength = 0
                col3.AutoIncrement = False
                col3.IsNullable = True
                col3.IsPrimaryKey = False
                col3.IsForeignKey = False
                col3.IsReadOnly = False
                tblSchema.Columns.Add(col3)
                Dim col4 As New TableSchema.TableColumn(tblSchema)
                col4.ColumnName = "FK_TempoLectivoTurma"
                col4.DataType = DbType.Int32
                col4.MaxLength = 0
                col4.AutoIncrement = False
                col4.IsNullable = True
                col4.IsPrimaryKey = False
                col4.IsForeignKey = False
                col4.IsReadOnly = False
                tblSchema.Columns.Add(col4)
                Dim col5 As New TableSchema.TableColumn(tblSchema)
                col5.ColumnName = "FK_Turma"
                col5.DataType = DbType.Int32
                col5.MaxLength = 0
                col5.AutoIncrement = False
                col5.IsNullable = True
                col5.IsPrimaryKey = False
                col5.IsForeignKey = False
                col5.IsReadOnly = False
                tblSchema.Columns.Add(col5)
                Dim col6 As New TableSchema.TableColumn(tblSchema)
                col6.ColumnName = "FK_Disciplina"
                col6.DataType = DbType.Int32
                col6.MaxLength = 0
                col6.AutoIncrement = False
                col6.IsNullable = True
                col6.IsPrimaryKey = False
                col6.IsForeignKey = False
                col6.IsReadOnly = False
                tblSchema.Columns.Add(col6)
                Dim col7 As New TableSchema.TableColumn(tblSchema)
                col7.ColumnName = "NumeroSumario"
                col7.DataType = DbType.Int32
                col7.MaxLength = 0
                col7.AutoIncrement = False
                col7.IsNullable = True
                col7.IsPrimaryKey = False
                col7.IsForeignKey = False
                col7.IsReadOnly = False
                tblSchema.Columns.Add(col7)
                Dim col8 As New TableSchema.TableColumn(tblSchema)
                col8.ColumnName = "DescricaoSumario"
                col8.DataType = DbType.AnsiString
                ' 2147483647 is Int32.MaxValue, so this text column is declared with no practical
                ' length limit, unlike the 50- and 255-character text columns.
                col8.MaxLength = 2147483647
                col8.AutoIncrement = False
                col8.IsNullable = True
                col8.IsPrimaryKey = False
                col8.IsForeignKey = False
                col8.IsReadOnly = False
                tblSchema.Columns.Add(col8)
                Dim col9 As New TableSchema.TableColumn(tblSchema)
                col9.ColumnName = "DataGravacao"
                col9.DataType = DbType.DateTime
                col9.MaxLength = 0
                col9.AutoIncrement = False
                col9.IsNullable = True
                col9.IsPrimaryKey = False
                col9.IsForeignKey = False
                col9.IsReadOnly = False
                tblSchema.Columns.Add(col9)
                Dim col10 As New TableSchema.TableColumn(tblSchema)
                col10.ColumnName = "FK_OfertaTurno"
                col10.DataType = DbType.Int32
                col10.MaxLength = 0
                col10.AutoIncrement = False
                col10.IsNullable = True
                col10.IsPrimaryKey = False
                col10.IsForeignKey = False
                col10.IsReadOnly = False
                tblSchema.Columns.Add(col10)
                Dim col11 As New TableSchema.TableColumn(tblSchema)
                col11.ColumnName = "MateriaDaDisciplina"
                ' The only Boolean column. The MateriaDaDisciplina property reads a NULL here as
                ' False.
                col11.DataType = DbType.Boolean
                col11.MaxLength = 0
                col11.AutoIncrement = False
                col11.IsNullable = True
                col11.IsPrimaryKey = False
                col11.IsForeignKey = False
                col11.IsReadOnly = False
                tblSchema.Columns.Add(col11)
                Dim col12 As New TableSchema.TableColumn(tblSchema)
                col12.ColumnName = "FK_ProfessorQueFoiSubstituido"
                col12.DataType = DbType.Int32
                col12.MaxLength = 0
                col12.AutoIncrement = False
                col12.IsNullable = True
                col12.IsPrimaryKey = False
                col12.IsForeignKey = False
                col12.IsReadOnly = False
                tblSchema.Columns.Add(col12)
                Dim col13 As New TableSchema.TableColumn(tblSchema)
                col13.ColumnName = "FK_DisciplinaQueFoiSubstituida"
                col13.DataType = DbType.Int32
                col13.MaxLength = 0
                col13.AutoIncrement = False
                col13.IsNullable = True
                col13.IsPrimaryKey = False
                col13.IsForeignKey = False
                col13.IsReadOnly = False
                tblSchema.Columns.Add(col13)
                Dim col14 As New TableSchema.TableColumn(tblSchema)
                col14.ColumnName = "FK_OfertaTurnoDiscSubstituida"
                col14.DataType = DbType.Int32
                col14.MaxLength = 0
                col14.AutoIncrement = False
                col14.IsNullable = True
                col14.IsPrimaryKey = False
                col14.IsForeignKey = False
                col14.IsReadOnly = False
                tblSchema.Columns.Add(col14)
                Dim col15 As New TableSchema.TableColumn(tblSchema)
                col15.ColumnName = "SumarioAulasConjuntas"
                col15.DataType = DbType.AnsiString
                ' Length 50 also applies to the other short text columns: CreatedBy, ModifiedBy,
                ' HoraInicio and HoraTermo.
                col15.MaxLength = 50
                col15.AutoIncrement = False
                col15.IsNullable = True
                col15.IsPrimaryKey = False
                col15.IsForeignKey = False
                col15.IsReadOnly = False
                tblSchema.Columns.Add(col15)
                Dim col16 As New TableSchema.TableColumn(tblSchema)
                ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns in
                ' this schema. Insert and Update set them from arguments like any other column.
                col16.ColumnName = "CreatedOn"
                col16.DataType = DbType.DateTime
                col16.MaxLength = 0
                col16.AutoIncrement = False
                col16.IsNullable = True
                col16.IsPrimaryKey = False
                col16.IsForeignKey = False
                col16.IsReadOnly = False
                tblSchema.Columns.Add(col16)
                Dim col17 As New TableSchema.TableColumn(tblSchema)
                col17.ColumnName = "CreatedBy"
                col17.DataType = DbType.AnsiString
                col17.MaxLength = 50
                col17.AutoIncrement = False
                col17.IsNullable = True
                col17.IsPrimaryKey = False
                col17.IsForeignKey = False
                col17.IsReadOnly = False
                tblSchema.Columns.Add(col17)
                Dim col18 As New TableSchema.TableColumn(tblSchema)
                col18.ColumnName = "ModifiedOn"
                col18.DataType = DbType.DateTime
                col18.MaxLength = 0
                col18.AutoIncrement = False
                col18.IsNullable = True
                col18.IsPrimaryKey = False
                col18.IsForeignKey = False
                col18.IsReadOnly = False
                tblSchema.Columns.Add(col18)
                Dim col19 As New TableSchema.TableColumn(tblSchema)
                col19.ColumnName = "ModifiedBy"
                col19.DataType = DbType.AnsiString
                col19.MaxLength = 50
                col19.AutoIncrement = False
                col19.IsNullable = True
                col19.IsPrimaryKey = False
                col19.IsForeignKey = False
                col19.IsReadOnly = False
                tblSchema.Columns.Add(col19)
                Dim col20 As New TableSchema.TableColumn(tblSchema)
                ' Start and end times are held as text of up to 50 characters, not as DateTime, so
                ' no time parsing or checking happens at this layer.
                col20.ColumnName = "HoraInicio"
                col20.DataType = DbType.AnsiString
                col20.MaxLength = 50
                col20.AutoIncrement = False
                col20.IsNullable = True
                col20.IsPrimaryKey = False
                col20.IsForeignKey = False
                col20.IsReadOnly = False
                tblSchema.Columns.Add(col20)
                Dim col21 As New TableSchema.TableColumn(tblSchema)
                col21.ColumnName = "HoraTermo"
                col21.DataType = DbType.AnsiString
                col21.MaxLength = 50
                col21.AutoIncrement = False
                col21.IsNullable = True
                col21.IsPrimaryKey = False
                col21.IsForeignKey = False
                col21.IsReadOnly = False
                tblSchema.Columns.Add(col21)
                Dim col22 As New TableSchema.TableColumn(tblSchema)
                ' This name keeps a mixed-case Fk_ prefix, unlike the FK_ names above. The
                ' matching string in the Columns structure repeats it exactly, because lookups go
                ' by this name.
                col22.ColumnName = "Fk_HorarioAlunosDisciplinaProfessor"
                col22.DataType = DbType.Int32
                col22.MaxLength = 0
                col22.AutoIncrement = False
                col22.IsNullable = True
                col22.IsPrimaryKey = False
                col22.IsForeignKey = False
                col22.IsReadOnly = False
                tblSchema.Columns.Add(col22)
                Dim col23 As New TableSchema.TableColumn(tblSchema)
                col23.ColumnName = "ListaAlunos"
                col23.DataType = DbType.AnsiString
                ' ListaAlunos is capped at 255 characters, the longest of the bounded text
                ' columns.
                col23.MaxLength = 255
                col23.AutoIncrement = False
                col23.IsNullable = True
                col23.IsPrimaryKey = False
                col23.IsForeignKey = False
                col23.IsReadOnly = False
                tblSchema.Columns.Add(col23)

                ' Publishing the finished table to BaseSchema makes it what Schema returns and
                ' what the column accessors index into.
                BaseSchema = tblSchema
                ' Registers the same definition with the provider under the table name, so lookups
                ' made through the provider find it.
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_SumarioApagado", tblSchema)
            End If
        End Sub
        ''' <summary>
        ''' Starts a SubSonic Query bound to this table. Going through Schema guarantees the schema
        ''' is built even if no instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#Region "Props"
        ''' <summary>
        ''' Primary key, read as a plain Integer with no NULL handling because column 0 is not
        ''' nullable. Among the shared helpers, only Update sets it explicitly.
        ''' </summary>
        <XmlAttribute("Pk_SumarioApagado")> _
        Public Property Pk_SumarioApagado() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SumarioApagado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SumarioApagado, value)
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_ProfessorSumario and reports NULL as 0, so a stored 0 and a NULL look the same
        ''' here; check Fk_ProfessorSumarioHasValue to tell them apart. The setter always stores the
        ''' integer it is given and never NULL.
        ''' </summary>
        <XmlAttribute("Fk_ProfessorSumario")> _
        Public Property Fk_ProfessorSumario() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSumario)

                ' Example: a row with FK_ProfessorSumario NULL gives n Is Nothing and returns 0,
                ' while a row holding 17 returns 17.
                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ProfessorSumario, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML, so the NULL state is lost when the object is
        ''' written with XmlSerializer.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorSumarioHasValue() As Boolean
            Get
                ' True only when the stored value is not NULL, and that includes a stored 0.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSumario) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The setter has three cases. False clears the column to NULL. True on a NULL
                ' column stores 0, so the column becomes non-NULL. True on a column that already
                ' holds a value leaves it alone. The current value n is read first only to
                ' separate the last two cases.
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSumario)

                If Not value Then
                    SetColumnValue(Columns.Fk_ProfessorSumario, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_ProfessorSumario, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same NULL-to-0 reading as Fk_ProfessorSumario, for the FK_Professor column at index 2.
        ''' Assigning any integer, 0 included, stores that integer.
        ''' </summary>
        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports and sets the NULL state of FK_Professor. False writes NULL, and True writes 0
        ''' only if the column was NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)

                If Not value Then
                    SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_Professor, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads DataSumario and reports NULL as 1 January 1900, the date this class uses for an
        ''' empty value. Compare against that date, or use DataSumarioHasValue, to detect a missing
        ''' date.
        ''' </summary>
        <XmlAttribute("DataSumario")> _
        Public Property DataSumario() As Date
            Get
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSumario)

                If n Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataSumario, value)
            End Set
        End Property
        ''' <summary>
        ''' Clearing this flag stores NULL. Setting it on a NULL date stores 1 January 1900, the
        ''' same date the getter already reports for NULL, so DataSumario reads the same afterwards
        ''' and only the stored NULL state changes.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataSumarioHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSumario) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSumario)

                If Not value Then
                    SetColumnValue(Columns.DataSumario, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.DataSumario, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_TempoLectivoTurma as an Integer with NULL shown as 0. The setter cannot store
        ''' NULL, so use Fk_TempoLectivoTurmaHasValue = False for that.
        ''' </summary>
        <XmlAttribute("Fk_TempoLectivoTurma")> _
        Public Property Fk_TempoLectivoTurma() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TempoLectivoTurma, value)
            End Set
        End Property
        ''' <summary>
        ''' Exposes the NULL state of FK_TempoLectivoTurma. True on a NULL column stores 0, and True
        ''' on a column that already holds a value changes nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TempoLectivoTurmaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TempoLectivoTurma)

                If Not value Then
                    SetColumnValue(Columns.Fk_TempoLectivoTurma, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_TempoLectivoTurma, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_Turma (index 5) with NULL mapped to 0. Assigning 0 stores a real 0 rather than
        ''' NULL.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property
        ''' <summary>
        ''' HasValue companion for FK_Turma, with the same three-case setter as the other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)

                If Not value Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_Disciplina with NULL mapped to 0. Nothing here checks that the number refers to
        ''' an existing row.
        ''' </summary>
        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for FK_Disciplina. Set it False to store NULL, since the Integer setter above
        ''' cannot.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)

                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' NumeroSumario is a plain number column, read with NULL as 0. Nothing here checks its
        ''' range or sequence.
        ''' </summary>
        <XmlAttribute("NumeroSumario")> _
        Public Property NumeroSumario() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroSumario)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroSumario, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for NumeroSumario. Turning it on for a NULL column stores 0, which is
        ''' indistinguishable from a NULL through NumeroSumario itself.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumeroSumarioHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroSumario) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroSumario)

                If Not value Then
                    SetColumnValue(Columns.NumeroSumario, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.NumeroSumario, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text property with no substitution and no HasValue companion. The getter returns
        ''' whatever GetColumnValue(Of String) yields, and the setter passes the given string,
        ''' Nothing included, straight to SetColumnValue.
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
        ''' DataGravacao uses the same 1 January 1900 substitute for NULL as DataSumario.
        ''' </summary>
        <XmlAttribute("DataGravacao")> _
        Public Property DataGravacao() As Date
            Get
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGravacao)

                If n Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataGravacao, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for DataGravacao. True on a NULL column stores 1 January 1900; False stores
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataGravacaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGravacao) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataGravacao)

                If Not value Then
                    SetColumnValue(Columns.DataGravacao, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.DataGravacao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_OfertaTurno (index 10) with NULL mapped to 0.
        ''' </summary>
        <XmlAttribute("Fk_OfertaTurno")> _
        Public Property Fk_OfertaTurno() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaTurno)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_OfertaTurno, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for FK_OfertaTurno, with the same three-case setter as the other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_OfertaTurnoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaTurno) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaTurno)

                If Not value Then
                    SetColumnValue(Columns.Fk_OfertaTurno, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_OfertaTurno, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' MateriaDaDisciplina reads NULL as False, so False here can mean either a stored False or
        ''' no value. MateriaDaDisciplinaHasValue separates the two.
        ''' </summary>
        <XmlAttribute("MateriaDaDisciplina")> _
        Public Property MateriaDaDisciplina() As Boolean
            Get
                Dim n As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MateriaDaDisciplina)

                If n Is Nothing Then
                    Return False
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.MateriaDaDisciplina, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MateriaDaDisciplinaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.MateriaDaDisciplina) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MateriaDaDisciplina)

                If Not value Then
                    SetColumnValue(Columns.MateriaDaDisciplina, Nothing)
                ElseIf value And n Is Nothing Then
                    ' Setting the flag True on a NULL column stores False. The property still
                    ' reads False, but the column is now non-NULL.
                    SetColumnValue(Columns.MateriaDaDisciplina, False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_ProfessorQueFoiSubstituido with NULL mapped to 0. The setter always stores a
        ''' concrete integer.
        ''' </summary>
        <XmlAttribute("Fk_ProfessorQueFoiSubstituido")> _
        Public Property Fk_ProfessorQueFoiSubstituido() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorQueFoiSubstituido)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for FK_ProfessorQueFoiSubstituido. False stores NULL, and True on a NULL
        ''' column stores 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorQueFoiSubstituidoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorQueFoiSubstituido) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorQueFoiSubstituido)

                If Not value Then
                    SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_ProfessorQueFoiSubstituido, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_DisciplinaQueFoiSubstituida (index 13) with NULL mapped to 0.
        ''' </summary>
        <XmlAttribute("Fk_DisciplinaQueFoiSubstituida")> _
        Public Property Fk_DisciplinaQueFoiSubstituida() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DisciplinaQueFoiSubstituida)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_DisciplinaQueFoiSubstituida, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for FK_DisciplinaQueFoiSubstituida, with the same three-case setter as the
        ''' other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_DisciplinaQueFoiSubstituidaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DisciplinaQueFoiSubstituida) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DisciplinaQueFoiSubstituida)

                If Not value Then
                    SetColumnValue(Columns.Fk_DisciplinaQueFoiSubstituida, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_DisciplinaQueFoiSubstituida, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads FK_OfertaTurnoDiscSubstituida (index 14) with NULL mapped to 0.
        ''' </summary>
        <XmlAttribute("Fk_OfertaTurnoDiscSubstituida")> _
        Public Property Fk_OfertaTurnoDiscSubstituida() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaTurnoDiscSubstituida)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_OfertaTurnoDiscSubstituida, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for FK_OfertaTurnoDiscSubstituida. True leaves an existing value untouched and
        ''' only fills a NULL with 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_OfertaTurnoDiscSubstituidaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaTurnoDiscSubstituida) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaTurnoDiscSubstituida)

                If Not value Then
                    SetColumnValue(Columns.Fk_OfertaTurnoDiscSubstituida, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_OfertaTurnoDiscSubstituida, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text column of up to 50 characters, passed through unchanged. No length check is made
        ''' here against the MaxLength of 50 in the schema.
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
        ''' CreatedOn uses the 1900 date for NULL. Insert and Update write it from their arguments
        ''' like any other column, so the caller supplies the value.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If n Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for CreatedOn. True on a NULL column stores 1 January 1900.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text pass-through for CreatedBy, which Insert and Update take as an ordinary argument.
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
        ''' ModifiedOn uses the 1900 date for NULL, like the other date columns.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If n Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for ModifiedOn, with the same three-case setter as the other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text pass-through for ModifiedBy, filled by Insert and Update from their arguments.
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
        ''' Start time held as text, returned and stored without parsing.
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
        ''' End time held as text. Nothing here compares it with HoraInicio.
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
        ''' <summary>
        ''' Reads the Fk_HorarioAlunosDisciplinaProfessor column (index 22) with NULL mapped to 0.
        ''' The column name keeps the mixed-case Fk_ spelling.
        ''' </summary>
        <XmlAttribute("Fk_HorarioAlunosDisciplinaProfessor")> _
        Public Property Fk_HorarioAlunosDisciplinaProfessor() As Integer
            Get
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HorarioAlunosDisciplinaProfessor)

                If n Is Nothing Then
                    Return 0
                Else
                    Return n.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_HorarioAlunosDisciplinaProfessor, value)
            End Set
        End Property
        ''' <summary>
        ''' NULL flag for Fk_HorarioAlunosDisciplinaProfessor, with the same three-case setter as
        ''' the other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_HorarioAlunosDisciplinaProfessorHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HorarioAlunosDisciplinaProfessor) IsNot Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim n As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HorarioAlunosDisciplinaProfessor)

                If Not value Then
                    SetColumnValue(Columns.Fk_HorarioAlunosDisciplinaProfessor, Nothing)
                ElseIf value And n Is Nothing Then
                    SetColumnValue(Columns.Fk_HorarioAlunosDisciplinaProfessor, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text of up to 255 characters, passed through unchanged. This layer gives its contents no
        ''' structure.
        ''' </summary>
        <XmlAttribute("ListaAlunos")> _
        Public Property ListaAlunos() As String
            Get
                Return GetColumnValue(Of String)(Columns.ListaAlunos)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ListaAlunos, value)
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Creates and saves a new row from one argument per column, except the auto-increment key.
        ''' Every value-type argument goes through its property setter, so those columns get
        ''' concrete values such as 0 or 1 January 1900 and never NULL; only the String arguments
        ''' can leave a column empty. The arguments are positional and many share a type, so
        ''' swapping two of them still compiles.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProfessorSumario As Integer, ByVal varFk_Professor As Integer, ByVal varDataSumario As Date, ByVal varFk_TempoLectivoTurma As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As Date, ByVal varFk_OfertaTurno As Integer, ByVal varMateriaDaDisciplina As Boolean, ByVal varFk_ProfessorQueFoiSubstituido As Integer, ByVal varFk_DisciplinaQueFoiSubstituida As Integer, ByVal varFk_OfertaTurnoDiscSubstituida As Integer, ByVal varSumarioAulasConjuntas As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_HorarioAlunosDisciplinaProfessor As Integer, ByVal varListaAlunos As String)
            ' The parameterless constructor sets defaults and marks the object new, which is what
            ' makes Save insert.
            Dim item As New SumarioApagado()

            item.Fk_ProfessorSumario = varFk_ProfessorSumario
            item.Fk_Professor = varFk_Professor
            item.DataSumario = varDataSumario
            item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
            item.Fk_Turma = varFk_Turma
            item.Fk_Disciplina = varFk_Disciplina
            item.NumeroSumario = varNumeroSumario
            item.DescricaoSumario = varDescricaoSumario
            item.DataGravacao = varDataGravacao
            item.Fk_OfertaTurno = varFk_OfertaTurno
            item.MateriaDaDisciplina = varMateriaDaDisciplina
            item.Fk_ProfessorQueFoiSubstituido = varFk_ProfessorQueFoiSubstituido
            item.Fk_DisciplinaQueFoiSubstituida = varFk_DisciplinaQueFoiSubstituida
            item.Fk_OfertaTurnoDiscSubstituida = varFk_OfertaTurnoDiscSubstituida
            item.SumarioAulasConjuntas = varSumarioAulasConjuntas
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            item.Fk_HorarioAlunosDisciplinaProfessor = varFk_HorarioAlunosDisciplinaProfessor
            item.ListaAlunos = varListaAlunos

            ' The user name passed to Save comes from the web request when one is running and
            ' otherwise from the current thread's principal, so the method also runs outside
            ' ASP.NET.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row, found by varPk_SumarioApagado, with the given values without
        ''' loading it first. Every column is replaced, so the caller must pass the current values
        ''' for anything meant to stay. As with Insert, value-type columns are written as concrete
        ''' values and cannot be set to NULL through this method.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SumarioApagado As Integer, ByVal varFk_ProfessorSumario As Integer, ByVal varFk_Professor As Integer, ByVal varDataSumario As Date, ByVal varFk_TempoLectivoTurma As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As Date, ByVal varFk_OfertaTurno As Integer, ByVal varMateriaDaDisciplina As Boolean, ByVal varFk_ProfessorQueFoiSubstituido As Integer, ByVal varFk_DisciplinaQueFoiSubstituida As Integer, ByVal varFk_OfertaTurnoDiscSubstituida As Integer, ByVal varSumarioAulasConjuntas As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_HorarioAlunosDisciplinaProfessor As Integer, ByVal varListaAlunos As String)
            ' A fresh object is used instead of LoadByKey, which saves a read but leaves no stored
            ' values to merge with.
            Dim item As New SumarioApagado()

            ' The key picks the target row once Save runs as an update.
            item.Pk_SumarioApagado = varPk_SumarioApagado
            item.Fk_ProfessorSumario = varFk_ProfessorSumario
            item.Fk_Professor = varFk_Professor
            item.DataSumario = varDataSumario
            item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
            item.Fk_Turma = varFk_Turma
            item.Fk_Disciplina = varFk_Disciplina
            item.NumeroSumario = varNumeroSumario
            item.DescricaoSumario = varDescricaoSumario
            item.DataGravacao = varDataGravacao
            item.Fk_OfertaTurno = varFk_OfertaTurno
            item.MateriaDaDisciplina = varMateriaDaDisciplina
            item.Fk_ProfessorQueFoiSubstituido = varFk_ProfessorQueFoiSubstituido
            item.Fk_DisciplinaQueFoiSubstituida = varFk_DisciplinaQueFoiSubstituida
            item.Fk_OfertaTurnoDiscSubstituida = varFk_OfertaTurnoDiscSubstituida
            item.SumarioAulasConjuntas = varSumarioAulasConjuntas
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            item.Fk_HorarioAlunosDisciplinaProfessor = varFk_HorarioAlunosDisciplinaProfessor
            item.ListaAlunos = varListaAlunos
            ' The constructor marked the object new. Resetting IsNew makes Save update the row
            ' with this key instead of going down the insert path; without this line Update would
            ' try to insert.
            item.IsNew = False

            ' Same choice of user name as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Columns Struct"
        ''' <summary>
        ''' These shared accessors return the schema column objects by position, for use in queries.
        ''' Each index must match the order of Columns.Add in GetTableSchema; for example, index 0
        ''' is PK_SumarioApagado and 23 is ListaAlunos.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SumarioApagadoColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema rather than BaseSchema builds the schema first if that has not
                ' happened yet.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TempoLectivoTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoSumarioColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is DescricaoSumario, the text column declared with Int32.MaxValue
                ' length.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DataGravacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_OfertaTurnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property MateriaDaDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorQueFoiSubstituidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaQueFoiSubstituidaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_OfertaTurnoDiscSubstituidaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property SumarioAulasConjuntasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_HorarioAlunosDisciplinaProfessorColumn() As TableSchema.TableColumn
            Get
                ' Index 22 is the column whose name keeps the mixed-case Fk_ prefix.
                Return Schema.Columns(22)
            End Get
        End Property

        ''' <summary>
        ''' Index 23 is the last column added. A column appended in GetTableSchema would take index
        ''' 24 and needs an accessor of its own.
        ''' </summary>
        Public Shared ReadOnly Property ListaAlunosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property
        ''' <summary>
        ''' Holds the column-name strings that the properties pass to GetColumnValue and
        ''' SetColumnValue, which callers can also use with LoadByParam. Each string must equal the
        ''' ColumnName set in GetTableSchema, or lookups miss the column.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member; this
            ''' unused field meets that rule, because Shared fields do not count.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The field names use a Pk_ or Fk_ spelling, while the stored strings keep the table's
            ''' PK_ and FK_ casing. The string, not the field name, is what reaches the schema.
            ''' </summary>
            Public Shared Pk_SumarioApagado As String = "PK_SumarioApagado"
            Public Shared Fk_ProfessorSumario As String = "FK_ProfessorSumario"
            Public Shared Fk_Professor As String = "FK_Professor"
            Public Shared DataSumario As String = "DataSumario"
            Public Shared Fk_TempoLectivoTurma As String = "FK_TempoLectivoTurma"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            Public Shared NumeroSumario As String = "NumeroSumario"
            Public Shared DescricaoSumario As String = "DescricaoSumario"
            Public Shared DataGravacao As String = "DataGravacao"
            Public Shared Fk_OfertaTurno As String = "FK_OfertaTurno"
            Public Shared MateriaDaDisciplina As String = "MateriaDaDisciplina"
            Public Shared Fk_ProfessorQueFoiSubstituido As String = "FK_ProfessorQueFoiSubstituido"
            Public Shared Fk_DisciplinaQueFoiSubstituida As String = "FK_DisciplinaQueFoiSubstituida"
            Public Shared Fk_OfertaTurnoDiscSubstituida As String = "FK_OfertaTurnoDiscSubstituida"
            Public Shared SumarioAulasConjuntas As String = "SumarioAulasConjuntas"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared HoraInicio As String = "HoraInicio"
            Public Shared HoraTermo As String = "HoraTermo"
            ''' <summary>
            ''' Unlike the other foreign-key-style strings, this one is spelled Fk_ to match the
            ''' ColumnName given to col22.
            ''' </summary>
            Public Shared Fk_HorarioAlunosDisciplinaProfessor As String = "Fk_HorarioAlunosDisciplinaProfessor"
            Public Shared ListaAlunos As String = "ListaAlunos"

        End Structure
#End Region
    End Class
End Namespace
