' Maps one row of the dbo.A_HabilitacoesProfij table, reached through the
' SubSonicProviderEnsinoBasico provider, onto a SubSonic ActiveRecord object. GetTableSchema
' builds the column layout once into a shared schema. Every constructor, CreateQuery and each
' column accessor reaches that schema through SetSQLProps or Schema before touching data. Typed
' properties read and write values through the base class, using the column-name strings in the
' Columns structure. Nullable dates and doubles are turned into fixed fallbacks, with companion
' HasValue flags. Insert and Update fill a fresh instance from parameters and save it under the
' current web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' The class is Serializable, and each data property carries an XmlAttribute, so an
    ''' XmlSerializer writes it as an attribute with that name. The HasValue flags are XmlIgnore and
    ''' are never written.
    ''' </summary>
    <Serializable()> _
    Public Class HabilitacoesProfij
        Inherits ActiveRecord(Of HabilitacoesProfij)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record in a fixed order. The schema comes first, so the base class
        ''' knows the columns. Defaults come next. MarkNew is last, so a later Save inserts rather
        ''' than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults False, no defaults are applied at all, unlike the parameterless
        ''' constructor. With True, ForceDefaults is called in place of SetDefaults. Either way the
        ''' record ends up marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the parameterless, key and column/value constructors, so defaults are in place
        ''' before any load overwrites them with row values.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key PK_HabilitacoesProfij equals keyID. Defaults are set
        ''' first and then replaced by the loaded values. MarkNew is not called here, so the new or
        ''' existing state is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a single column comparison, for example columnName "FK_Aluno" with a student
        ''' key value. The Columns structure supplies names that match the schema exactly.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Runs on every construction. GetTableSchema only does real work until the schema is
        ''' initialized; after that it returns at the IsSchemaInitialized check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily the first time it is requested. Shared members such as
        ''' CreateQuery and the column accessors therefore work even before any instance has been
        ''' constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it near its end, so only
                ' the first access pays for the build.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description column by column and publishes it in two places: BaseSchema
        ''' for this class and the provider's schema list under the table name. The order of the
        ''' Columns.Add calls fixes the indexes used by the Table Methods accessors. Inserting or
        ''' moving a column here shifts every later index.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If Not IsSchemaInitialized Then

                ' The table name and provider name must match the data service configuration. Both
                ' strings appear again in the AddSchema call at the end and must be kept in step
                ' with these.
                Dim tblSchema As New TableSchema.Table("A_HabilitacoesProfij", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tblSchema.Columns = New TableSchema.TableColumnCollection

                tblSchema.SchemaName = "dbo"

                'columns
                Dim colvarPk_HabilitacoesProfij As New TableSchema.TableColumn(tblSchema)
                ' Integer identity key. AutoIncrement True means the database assigns the value,
                ' which is why Insert never sets Pk_HabilitacoesProfij. MaxLength 0 is used for
                ' every non-text column in this schema.
                colvarPk_HabilitacoesProfij.ColumnName = "PK_HabilitacoesProfij"
                colvarPk_HabilitacoesProfij.DataType = DbType.Int32
                colvarPk_HabilitacoesProfij.MaxLength = 0
                colvarPk_HabilitacoesProfij.AutoIncrement = True
                colvarPk_HabilitacoesProfij.IsNullable = False
                colvarPk_HabilitacoesProfij.IsPrimaryKey = True
                colvarPk_HabilitacoesProfij.IsForeignKey = False
                colvarPk_HabilitacoesProfij.IsReadOnly = False
                tblSchema.Columns.Add(colvarPk_HabilitacoesProfij)

                Dim colvarFk_Aluno As New TableSchema.TableColumn(tblSchema)
                ' FK_Aluno and FK_Curso are required integers. Both are declared with IsForeignKey
                ' False, so the schema records no relation for them.
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                colvarFk_Aluno.IsNullable = False
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Aluno)

                Dim colvarFk_Curso As New TableSchema.TableColumn(tblSchema)
                colvarFk_Curso.ColumnName = "FK_Curso"
                colvarFk_Curso.DataType = DbType.Int32
                colvarFk_Curso.MaxLength = 0
                colvarFk_Curso.AutoIncrement = False
                colvarFk_Curso.IsNullable = False
                colvarFk_Curso.IsPrimaryKey = False
                colvarFk_Curso.IsForeignKey = False
                colvarFk_Curso.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Curso)

                Dim colvarNumeroAnos As New TableSchema.TableColumn(tblSchema)
                ' NumeroAnos is the last required column. Every column after it is nullable, which
                ' is why the date and double properties below come with HasValue companions.
                colvarNumeroAnos.ColumnName = "NumeroAnos"
                colvarNumeroAnos.DataType = DbType.Int32
                colvarNumeroAnos.MaxLength = 0
                colvarNumeroAnos.AutoIncrement = False
                colvarNumeroAnos.IsNullable = False
                colvarNumeroAnos.IsPrimaryKey = False
                colvarNumeroAnos.IsForeignKey = False
                colvarNumeroAnos.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroAnos)

                Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
                ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns
                ' here, and none is marked read-only.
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
                ' The 50-character limit lives only in the schema. The CreatedBy and ModifiedBy
                ' setters below do not check length, so longer text reaches the database
                ' unchanged.
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                Dim colvarNumeroDiploma As New TableSchema.TableColumn(tblSchema)
                ' NumeroDiploma, Serie1, Serie2 and Folha are nullable AnsiString columns of up to
                ' 100 characters.
                colvarNumeroDiploma.ColumnName = "NumeroDiploma"
                colvarNumeroDiploma.DataType = DbType.AnsiString
                colvarNumeroDiploma.MaxLength = 100
                colvarNumeroDiploma.AutoIncrement = False
                colvarNumeroDiploma.IsNullable = True
                colvarNumeroDiploma.IsPrimaryKey = False
                colvarNumeroDiploma.IsForeignKey = False
                colvarNumeroDiploma.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroDiploma)

                Dim colvarSerie1 As New TableSchema.TableColumn(tblSchema)
                colvarSerie1.ColumnName = "Serie1"
                colvarSerie1.DataType = DbType.AnsiString
                colvarSerie1.MaxLength = 100
                colvarSerie1.AutoIncrement = False
                colvarSerie1.IsNullable = True
                colvarSerie1.IsPrimaryKey = False
                colvarSerie1.IsForeignKey = False
                colvarSerie1.IsReadOnly = False
                tblSchema.Columns.Add(colvarSerie1)

                Dim colvarSerie2 As New TableSchema.TableColumn(tblSchema)
                colvarSerie2.ColumnName = "Serie2"
                colvarSerie2.DataType = DbType.AnsiString
                colvarSerie2.MaxLength = 100
                colvarSerie2.AutoIncrement = False
                colvarSerie2.IsNullable = True
                colvarSerie2.IsPrimaryKey = False
                colvarSerie2.IsForeignKey = False
                colvarSerie2.IsReadOnly = False
                tblSchema.Columns.Add(colvarSerie2)

                Dim colvarFolha As New TableSchema.TableColumn(tblSchema)
                colvarFolha.ColumnName = "Folha"
                colvarFolha.DataType = DbType.AnsiString
                colvarFolha.MaxLength = 100
                colvarFolha.AutoIncrement = False
                colvarFolha.IsNullable = True
                colvarFolha.IsPrimaryKey = False
                colvarFolha.IsForeignKey = False
                colvarFolha.IsReadOnly = False
                tblSchema.Columns.Add(colvarFolha)

                Dim colvarDataDeConclusao As New TableSchema.TableColumn(tblSchema)
                ' Nullable date. Its property substitutes 1900-01-01 when the column holds no
                ' value.
                colvarDataDeConclusao.ColumnName = "DataDeConclusao"
                colvarDataDeConclusao.DataType = DbType.DateTime
                colvarDataDeConclusao.MaxLength = 0
                colvarDataDeConclusao.AutoIncrement = False
                colvarDataDeConclusao.IsNullable = True
                colvarDataDeConclusao.IsPrimaryKey = False
                colvarDataDeConclusao.IsForeignKey = False
                colvarDataDeConclusao.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataDeConclusao)

                Dim colvarMedia As New TableSchema.TableColumn(tblSchema)
                ' Media, MediaAno1, MediaAno2, MediaAno3 and PAF are nullable Double columns, and
                ' their properties read a missing value as 0.
                colvarMedia.ColumnName = "Media"
                colvarMedia.DataType = DbType.Double
                colvarMedia.MaxLength = 0
                colvarMedia.AutoIncrement = False
                colvarMedia.IsNullable = True
                colvarMedia.IsPrimaryKey = False
                colvarMedia.IsForeignKey = False
                colvarMedia.IsReadOnly = False
                tblSchema.Columns.Add(colvarMedia)

                Dim colvarMediaAno1 As New TableSchema.TableColumn(tblSchema)
                colvarMediaAno1.ColumnName = "MediaAno1"
                colvarMediaAno1.DataType = DbType.Double
                colvarMediaAno1.MaxLength = 0
                colvarMediaAno1.AutoIncrement = False
                colvarMediaAno1.IsNullable = True
                colvarMediaAno1.IsPrimaryKey = False
                colvarMediaAno1.IsForeignKey = False
                colvarMediaAno1.IsReadOnly = False
                tblSchema.Columns.Add(colvarMediaAno1)

                Dim colvarMediaAno2 As New TableSchema.TableColumn(tblSchema)
                colvarMediaAno2.ColumnName = "MediaAno2"
                colvarMediaAno2.DataType = DbType.Double
                colvarMediaAno2.MaxLength = 0
                colvarMediaAno2.AutoIncrement = False
                colvarMediaAno2.IsNullable = True
                colvarMediaAno2.IsPrimaryKey = False
                colvarMediaAno2.IsForeignKey = False
                colvarMediaAno2.IsReadOnly = False
                tblSchema.Columns.Add(colvarMediaAno2)

                Dim colvarMediaAno3 As New TableSchema.TableColumn(tblSchema)
                colvarMediaAno3.ColumnName = "MediaAno3"
                colvarMediaAno3.DataType = DbType.Double
                colvarMediaAno3.MaxLength = 0
                colvarMediaAno3.AutoIncrement = False
                colvarMediaAno3.IsNullable = True
                colvarMediaAno3.IsPrimaryKey = False
                colvarMediaAno3.IsForeignKey = False
                colvarMediaAno3.IsReadOnly = False
                tblSchema.Columns.Add(colvarMediaAno3)

                Dim colvarPaf As New TableSchema.TableColumn(tblSchema)
                ' The column name is upper-case PAF, while the variable and property use Paf.
                ' Columns.Paf holds the exact string used for lookups.
                colvarPaf.ColumnName = "PAF"
                colvarPaf.DataType = DbType.Double
                colvarPaf.MaxLength = 0
                colvarPaf.AutoIncrement = False
                colvarPaf.IsNullable = True
                colvarPaf.IsPrimaryKey = False
                colvarPaf.IsForeignKey = False
                colvarPaf.IsReadOnly = False
                tblSchema.Columns.Add(colvarPaf)

                Dim colvarDataPAF As New TableSchema.TableColumn(tblSchema)
                colvarDataPAF.ColumnName = "DataPAF"
                colvarDataPAF.DataType = DbType.DateTime
                colvarDataPAF.MaxLength = 0
                colvarDataPAF.AutoIncrement = False
                colvarDataPAF.IsNullable = True
                colvarDataPAF.IsPrimaryKey = False
                colvarDataPAF.IsForeignKey = False
                colvarDataPAF.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataPAF)

                ' Assigning BaseSchema is what later makes the Schema property skip rebuilding.
                BaseSchema = tblSchema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_HabilitacoesProfij", tblSchema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a SubSonic Query bound to this table. Going through Schema ensures the schema
        ''' exists before the query is built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Public Properties"

        ''' <summary>
        ''' Primary key accessor. Update assigns it so the save targets an existing row.
        ''' </summary>
        <XmlAttribute("Pk_HabilitacoesProfij")> _
        Public Property Pk_HabilitacoesProfij() As Integer
            Get
                ' Reads by the column-name string, so a mismatch between Columns and the schema
                ' would surface here and not at compile time.
                Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesProfij)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_HabilitacoesProfij, value)
            End Set
        End Property

        ''' <summary>
        ''' Required integer. Setting it to 0 stores 0, because Integer has no empty state in this
        ''' property.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        <XmlAttribute("Fk_Curso")> _
        Public Property Fk_Curso() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Curso)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Curso, value)
            End Set
        End Property

        ''' <summary>
        ''' Required integer with no fallback logic, unlike the nullable columns further down.
        ''' </summary>
        <XmlAttribute("NumeroAnos")> _
        Public Property NumeroAnos() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.NumeroAnos)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroAnos, value)
            End Set
        End Property

        ''' <summary>
        ''' A missing CreatedOn reads as 1 January 1900 at midnight instead of throwing. Callers
        ''' therefore cannot tell a stored 1900-01-01 from NULL without CreatedOnHasValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim _tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (_tmpValue.HasValue = False) Then
                    ' This is the same sentinel that CreatedOnHasValue = True writes, so a value
                    ' produced by the flag and a NULL read back identically.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' DateTime is a value type, so this setter always stores a concrete date.
                ' Assigning Nothing in VB gives 0001-01-01, not NULL; use CreatedOnHasValue =
                ' False to clear the column.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Reading returns whether a value is stored. Writing False clears the column to NULL.
        ''' Writing True on an empty column stores the 1900-01-01 sentinel, and writing True over an
        ''' existing date leaves it unchanged. Example: with CreatedOn empty, setting the flag to
        ''' True makes CreatedOn read 1900-01-01 and the flag read True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then 
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before branching, so a True write can leave an
                ' existing date untouched.
                Dim _itTmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    ' Nothing is passed as Object here, so the column becomes empty rather than
                    ' receiving a default DateTime.
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    ' Reached only when value is True and the column is empty, since the first
                    ' branch already handled every False.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1,0,0,0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns get no fallback, unlike the date and double properties.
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
        ''' Same 1900-01-01 fallback as CreatedOn, applied to ModifiedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim _tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (_tmpValue.HasValue = False) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Same three-way setter rule as CreatedOnHasValue. False clears, True fills an empty
        ''' column with the sentinel, and True over a date changes nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then 
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    ' After this, ModifiedOn reads 1900-01-01 while ModifiedOnHasValue reads
                    ' False.
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1,0,0,0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like CreatedBy, this is a plain pass-through with no length check against the
        ''' 50-character schema limit.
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
        ''' NumeroDiploma, Serie1, Serie2 and Folha pass values straight through. The 100-character
        ''' schema limit is not enforced by these setters.
        ''' </summary>
        <XmlAttribute("NumeroDiploma")> _
        Public Property NumeroDiploma() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroDiploma)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NumeroDiploma, value)
            End Set
        End Property

        <XmlAttribute("Serie1")> _
        Public Property Serie1() As String
            Get
                Return GetColumnValue(Of String)(Columns.Serie1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Serie1, value)
            End Set
        End Property

        <XmlAttribute("Serie2")> _
        Public Property Serie2() As String
            Get
                Return GetColumnValue(Of String)(Columns.Serie2)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Serie2, value)
            End Set
        End Property

        <XmlAttribute("Folha")> _
        Public Property Folha() As String
            Get
                Return GetColumnValue(Of String)(Columns.Folha)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Folha, value)
            End Set
        End Property

        ''' <summary>
        ''' Example: for a row with DataDeConclusao NULL, this getter returns 1900-01-01 00:00 and
        ''' DataDeConclusaoHasValue returns False.
        ''' </summary>
        <XmlAttribute("DataDeConclusao")> _
        Public Property DataDeConclusao() As DateTime
            Get
                Dim _tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDeConclusao)
                If (_tmpValue.HasValue = False) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataDeConclusao, value)
            End Set
        End Property
        ''' <summary>
        ''' This flag is XmlIgnore while the date is serialized. An XML round trip of a record with
        ''' no DataDeConclusao therefore writes 1900-01-01, and reading it back stores that date as
        ''' a real value, so the flag becomes True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataDeConclusaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDeConclusao).HasValue Then 
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDeConclusao)
                If Not value Then
                    ' Clears the completion date to NULL, the only way through these properties to
                    ' remove it.
                    SetColumnValue(Columns.DataDeConclusao, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.DataDeConclusao, New DateTime(1900,1,1,0,0,0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL Media reads as 0, identical to a stored 0. MediaHasValue is the only way to tell
        ''' the two apart.
        ''' </summary>
        <XmlAttribute("Media")> _
        Public Property Media() As Double
            Get
                Dim _tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
                If (_tmpValue.HasValue = False) Then
                    Return 0
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Double is a value type, so this setter can never produce NULL. Use MediaHasValue
                ' = False to clear the column.
                SetColumnValue(Columns.Media, value)
            End Set
        End Property
        ''' <summary>
        ''' Writing True on an empty column stores 0, the double counterpart of the 1900-01-01 date
        ''' sentinel. Writing True over an existing number keeps it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MediaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Media).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
                If Not value Then
                    ' After clearing, Media reads 0 while MediaHasValue reads False.
                    SetColumnValue(Columns.Media, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.Media, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' MediaAno1, MediaAno2 and MediaAno3 each repeat the Media pattern: a missing value reads
        ''' as 0, and the HasValue flag reports NULL.
        ''' </summary>
        <XmlAttribute("MediaAno1")> _
        Public Property MediaAno1() As Double
            Get
                Dim _tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno1)
                If (_tmpValue.HasValue = False) Then
                    Return 0
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.MediaAno1, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears MediaAno1, and True only fills an empty column with 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MediaAno1HasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno1).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno1)
                If Not value Then
                    SetColumnValue(Columns.MediaAno1, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.MediaAno1, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same 0 fallback as Media, for the MediaAno2 column.
        ''' </summary>
        <XmlAttribute("MediaAno2")> _
        Public Property MediaAno2() As Double
            Get
                Dim _tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno2)
                If (_tmpValue.HasValue = False) Then
                    Return 0
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.MediaAno2, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MediaAno2HasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno2).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno2)
                If Not value Then
                    SetColumnValue(Columns.MediaAno2, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.MediaAno2, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same 0 fallback as Media, for the MediaAno3 column.
        ''' </summary>
        <XmlAttribute("MediaAno3")> _
        Public Property MediaAno3() As Double
            Get
                Dim _tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno3)
                If (_tmpValue.HasValue = False) Then
                    Return 0
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.MediaAno3, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MediaAno3HasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno3).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MediaAno3)
                If Not value Then
                    SetColumnValue(Columns.MediaAno3, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.MediaAno3, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Property Paf maps to column PAF through Columns.Paf. The XML attribute name stays Paf,
        ''' matching the property rather than the column.
        ''' </summary>
        <XmlAttribute("Paf")> _
        Public Property Paf() As Double
            Get
                Dim _tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Paf)
                If (_tmpValue.HasValue = False) Then
                    Return 0
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Paf, value)
            End Set
        End Property
        ''' <summary>
        ''' Same rule as MediaHasValue: False clears PAF to NULL, and True on an empty column stores
        ''' 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PafHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Paf).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Paf)
                If Not value Then
                    SetColumnValue(Columns.Paf, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.Paf, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date paired with PAF, using the same 1900-01-01 fallback as the other nullable dates.
        ''' </summary>
        <XmlAttribute("DataPAF")> _
        Public Property DataPAF() As DateTime
            Get
                Dim _tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPAF)
                If (_tmpValue.HasValue = False) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return _tmpValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataPAF, value)
            End Set
        End Property
        ''' <summary>
        ''' Like the other date flags, this is XmlIgnore, so a missing DataPAF serializes as
        ''' 1900-01-01 and comes back as a stored value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataPAFHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPAF).HasValue Then 
                    Return True
                Else 
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _itTmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPAF)
                If Not value Then
                    SetColumnValue(Columns.DataPAF, Nothing)
                ElseIf value And Not _itTmp.HasValue Then
                    SetColumnValue(Columns.DataPAF, New DateTime(1900,1,1,0,0,0))
                End If
            End Set
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column-name strings used by every accessor and by callers building queries. Each must
        ''' equal a ColumnName set in GetTableSchema, including case differences such as PK_ and
        ''' PAF.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A VB Structure must declare at least one instance member. x satisfies that rule and
            ''' carries no data.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are Shared fields rather than constants, so they are reached as Columns.Name
            ''' without an instance and are not read-only.
            ''' </summary>
            Public Shared Pk_HabilitacoesProfij As String = "PK_HabilitacoesProfij"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Fk_Curso As String = "FK_Curso"
            Public Shared NumeroAnos As String = "NumeroAnos"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared NumeroDiploma As String = "NumeroDiploma"
            Public Shared Serie1 As String = "Serie1"
            Public Shared Serie2 As String = "Serie2"
            Public Shared Folha As String = "Folha"
            Public Shared DataDeConclusao As String = "DataDeConclusao"
            Public Shared Media As String = "Media"
            Public Shared MediaAno1 As String = "MediaAno1"
            Public Shared MediaAno2 As String = "MediaAno2"
            Public Shared MediaAno3 As String = "MediaAno3"
            Public Shared Paf As String = "PAF"
            Public Shared DataPAF As String = "DataPAF"
        End Structure

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' Creates and saves a new row in one call. No key parameter is taken because the identity
        ''' column is filled by the database. Every date and double parameter is a value type, so
        ''' this method always stores a value in the nullable date and double columns and never
        ''' NULL. Only the string parameters can leave a column NULL, by passing Nothing.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Integer,ByVal varFk_Curso As Integer,ByVal varNumeroAnos As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varNumeroDiploma As String,ByVal varSerie1 As String,ByVal varSerie2 As String,ByVal varFolha As String,ByVal varDataDeConclusao As DateTime,ByVal varMedia As Double,ByVal varMediaAno1 As Double,ByVal varMediaAno2 As Double,ByVal varMediaAno3 As Double,ByVal varPaf As Double,ByVal varDataPAF As DateTime)
            ' The parameterless constructor applies defaults and marks the item new, which makes
            ' Save perform an insert.
            Dim item As New HabilitacoesProfij
            item.Fk_Aluno = varFk_Aluno
            item.Fk_Curso = varFk_Curso
            item.NumeroAnos = varNumeroAnos
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.NumeroDiploma = varNumeroDiploma
            item.Serie1 = varSerie1
            item.Serie2 = varSerie2
            item.Folha = varFolha
            item.DataDeConclusao = varDataDeConclusao
            item.Media = varMedia
            item.MediaAno1 = varMediaAno1
            item.MediaAno2 = varMediaAno2
            item.MediaAno3 = varMediaAno3
            item.Paf = varPaf
            item.DataPAF = varDataPAF

            ' Inside a web request, the request user's name is passed to Save. Outside one, such
            ' as in a background thread, the thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites every column of the row identified by varPk_HabilitacoesProfij without
        ''' loading it first, including CreatedOn and CreatedBy. Callers must pass the original
        ''' values to keep them. As with Insert, nullable dates and doubles cannot be set to NULL
        ''' through this method.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_HabilitacoesProfij As Integer,ByVal varFk_Aluno As Integer,ByVal varFk_Curso As Integer,ByVal varNumeroAnos As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varNumeroDiploma As String,ByVal varSerie1 As String,ByVal varSerie2 As String,ByVal varFolha As String,ByVal varDataDeConclusao As DateTime,ByVal varMedia As Double,ByVal varMediaAno1 As Double,ByVal varMediaAno2 As Double,ByVal varMediaAno3 As Double,ByVal varPaf As Double,ByVal varDataPAF As DateTime)
            ' Starts from a new, defaulted instance. The key and all columns are then assigned
            ' from the parameters.
            Dim item As New HabilitacoesProfij
            item.Pk_HabilitacoesProfij = varPk_HabilitacoesProfij
            item.Fk_Aluno = varFk_Aluno
            item.Fk_Curso = varFk_Curso
            item.NumeroAnos = varNumeroAnos
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.NumeroDiploma = varNumeroDiploma
            item.Serie1 = varSerie1
            item.Serie2 = varSerie2
            item.Folha = varFolha
            item.DataDeConclusao = varDataDeConclusao
            item.Media = varMedia
            item.MediaAno1 = varMediaAno1
            item.MediaAno2 = varMediaAno2
            item.MediaAno3 = varMediaAno3
            item.Paf = varPaf
            item.DataPAF = varDataPAF

            ' Reverses the MarkNew done by the constructor, so Save issues an update against the
            ' given key instead of inserting another row.
            item.IsNew = False
            ' The user name is chosen exactly as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Table Methods"
        ''' <summary>
        ''' Accessors for schema columns by position. Each index depends on the Add order in
        ''' GetTableSchema. Example: PafColumn uses 17 because PAF is the eighteenth column added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacoesProfijColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the identity key, the first column added.
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroAnosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroDiplomaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property Serie1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Serie2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property FolhaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Index 12 is DataDeConclusao, the thirteenth column added, after the four text columns at
        ''' 8 to 11.
        ''' </summary>
        Public Shared ReadOnly Property DataDeConclusaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 13 to 17 cover the five Double columns, in the order Media, MediaAno1,
        ''' MediaAno2, MediaAno3, PAF.
        ''' </summary>
        Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property MediaAno1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property MediaAno2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property MediaAno3Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property PafColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        ''' <summary>
        ''' Index 18 is the last of the nineteen columns. A column added after DataPAF would need a
        ''' new accessor at 19.
        ''' </summary>
        Public Shared ReadOnly Property DataPAFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

#End Region


    End Class
End Namespace
