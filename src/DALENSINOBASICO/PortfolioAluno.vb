' Maps rows of the CA_PortfolioAluno table in the "dbo" schema to a SubSonic ActiveRecord. It
' exposes one typed property per column and shared helpers that insert or update a row in a single
' call. Every constructor first calls SetSQLProps, which builds the column metadata once, keeps it
' in the shared BaseSchema and registers it with the "SubSonicProviderEnsinoBasico" provider, so
' the schema exists before any value is read, set or loaded. Properties read and write values
' through GetColumnValue and SetColumnValue, keyed by the names in the nested Columns structure,
' while the Typed Columns accessors read the same schema by position. Each nullable integer or
' date column has a pair of properties: a value property that substitutes 0 or 1900-01-01 for
' NULL, and a HasValue property that reports or toggles NULL.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Xml
Imports SubSonic
Imports SubSonic.Utilities

#End Region

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Strongly-typed record for the CA_PortfolioAluno table.
	''' </summary>
	<Serializable> _
	Public Class PortfolioAluno
	    Inherits ActiveRecord(Of PortfolioAluno)
#Region "Constructors"
        ''' <summary>
        ''' Creates an empty record for a new row. The schema is ensured first, SetDefaults then
        ''' applies the base class defaults, and MarkNew flags the record so that a later Save
        ''' inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()

            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub

        ''' <summary>
        ''' Skips SetDefaults. When useDatabaseDefaults is True it calls ForceDefaults instead, and
        ''' when it is False no defaults are applied at all. In both cases the record is still
        ''' marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)

            SetSQLProps()

            If useDatabaseDefaults Then
                ForceDefaults()
            End If

            MarkNew()

        End Sub

        ''' <summary>
        ''' Gives the constructors a single call point for the base class SetDefaults; the Boolean
        ''' constructor is the only one that bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the existing row whose primary key (PK_PortfolioAluno) equals keyID. SetSQLProps
        ''' must run before LoadByKey because the load depends on the registered schema.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads a record by matching one column against one value through LoadByParam. Pass a
        ''' database column name here, such as the strings in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)

        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Runs at the start of every constructor and lazily from Schema. The real work is done in
        ''' GetTableSchema, which checks its own guard, so repeated calls only repeat that check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            GetTableSchema()

        End Sub

        ''' <summary>
        ''' Shared entry point to the table metadata. If BaseSchema is still Nothing because no
        ''' instance has been built yet, it triggers the one-time build first, so CreateQuery and
        ''' the typed column accessors work before any record exists.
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
        ''' Builds the column list only while IsSchemaInitialized is False. The order in which
        ''' columns are added here is the order the Typed Columns accessors depend on: index 0 is
        ''' PK_PortfolioAluno and index 11 is ModifiedBy. Inserting, removing or reordering a column
        ''' therefore means renumbering those accessors.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("CA_PortfolioAluno", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                ' Sets the owning database schema for the table; the table name itself was given
                ' to the Table constructor above.
                schema.SchemaName = "dbo"

                'columns
                Dim colvarPk_PortfolioAluno As New TableSchema.TableColumn(schema)
                colvarPk_PortfolioAluno.ColumnName = "PK_PortfolioAluno"
                colvarPk_PortfolioAluno.DataType = DbType.Int32
                colvarPk_PortfolioAluno.MaxLength = 0
                ' The database generates this key, so Insert never assigns Pk_PortfolioAluno.
                ' Update must be given the key of an existing row.
                colvarPk_PortfolioAluno.AutoIncrement = True
                colvarPk_PortfolioAluno.IsNullable = False
                ' Marks this as the key column that LoadByKey matches against.
                colvarPk_PortfolioAluno.IsPrimaryKey = True
                colvarPk_PortfolioAluno.IsForeignKey = False
                colvarPk_PortfolioAluno.IsReadOnly = False
                schema.Columns.Add(colvarPk_PortfolioAluno)

                Dim colvarFk_Aluno As New TableSchema.TableColumn(schema)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                ' Every column except the key is nullable. The nullable integer and date columns
                ' are the ones that get a HasValue companion property below.
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                schema.Columns.Add(colvarFk_Aluno)

                Dim colvarFk_NivelDeEnsino As New TableSchema.TableColumn(schema)
                colvarFk_NivelDeEnsino.ColumnName = "FK_NivelDeEnsino"
                colvarFk_NivelDeEnsino.DataType = DbType.Int32
                colvarFk_NivelDeEnsino.MaxLength = 0
                colvarFk_NivelDeEnsino.AutoIncrement = False
                colvarFk_NivelDeEnsino.IsNullable = True
                colvarFk_NivelDeEnsino.IsPrimaryKey = False
                colvarFk_NivelDeEnsino.IsForeignKey = False
                colvarFk_NivelDeEnsino.IsReadOnly = False
                schema.Columns.Add(colvarFk_NivelDeEnsino)

                Dim colvarFk_AnoEscolar As New TableSchema.TableColumn(schema)
                colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
                colvarFk_AnoEscolar.DataType = DbType.Int32
                colvarFk_AnoEscolar.MaxLength = 0
                colvarFk_AnoEscolar.AutoIncrement = False
                colvarFk_AnoEscolar.IsNullable = True
                colvarFk_AnoEscolar.IsPrimaryKey = False
                colvarFk_AnoEscolar.IsForeignKey = False
                colvarFk_AnoEscolar.IsReadOnly = False
                schema.Columns.Add(colvarFk_AnoEscolar)

                Dim colvarFk_Descritor As New TableSchema.TableColumn(schema)
                colvarFk_Descritor.ColumnName = "FK_Descritor"
                colvarFk_Descritor.DataType = DbType.Int32
                colvarFk_Descritor.MaxLength = 0
                colvarFk_Descritor.AutoIncrement = False
                colvarFk_Descritor.IsNullable = True
                colvarFk_Descritor.IsPrimaryKey = False
                colvarFk_Descritor.IsForeignKey = False
                colvarFk_Descritor.IsReadOnly = False
                schema.Columns.Add(colvarFk_Descritor)

                Dim colvarRegistoDeObservacoes As New TableSchema.TableColumn(schema)
                colvarRegistoDeObservacoes.ColumnName = "RegistoDeObservacoes"
                ' AnsiString is non-Unicode text. MaxLength 4000 caps the observations field at
                ' 4000 characters.
                colvarRegistoDeObservacoes.DataType = DbType.AnsiString
                colvarRegistoDeObservacoes.MaxLength = 4000
                colvarRegistoDeObservacoes.AutoIncrement = False
                colvarRegistoDeObservacoes.IsNullable = True
                colvarRegistoDeObservacoes.IsPrimaryKey = False
                colvarRegistoDeObservacoes.IsForeignKey = False
                colvarRegistoDeObservacoes.IsReadOnly = False
                schema.Columns.Add(colvarRegistoDeObservacoes)

                Dim colvarData As New TableSchema.TableColumn(schema)
                colvarData.ColumnName = "Data"
                ' Although it is named Data, this column is declared as 60-character AnsiString
                ' text rather than a date type, so the Data property is a String and no date
                ' conversion happens anywhere in this class.
                colvarData.DataType = DbType.AnsiString
                colvarData.MaxLength = 60
                colvarData.AutoIncrement = False
                colvarData.IsNullable = True
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False
                schema.Columns.Add(colvarData)

                Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' A DateTime column. Its getter below substitutes 1900-01-01 for NULL.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy are declared as AnsiString with a maximum length of 50.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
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
                schema.Columns.Add(colvarModifiedBy)

                ' The Schema property tests BaseSchema rather than IsSchemaInitialized, so this
                ' assignment is what stops later calls to Schema from rebuilding the metadata.
                BaseSchema = schema
                'add this schema to the provider
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_PortfolioAluno", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query over this table. Going through Schema ensures the metadata is
        ''' built even when no record has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"
        ''' <summary>
        ''' XmlAttribute serializes each value property as an XML attribute of the same name. This
        ''' key column is read as a plain Integer with no NULL handling, because the column is not
        ''' nullable.
        ''' </summary>
        <XmlAttribute("Pk_PortfolioAluno")> _
        Public Property Pk_PortfolioAluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PortfolioAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PortfolioAluno, value)
            End Set
        End Property

        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                ' Reads the column as Integer? so that a database NULL arrives as Nothing.
                ' Returning Nothing from an Integer property yields 0, so NULL and a stored 0 look
                ' identical here; use Fk_AlunoHasValue to tell them apart.
                Dim colvalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If colvalue Is Nothing Then
                    Return Nothing
                Else
                    Return colvalue
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores a concrete integer, so this setter cannot write NULL. To clear the
                ' column, set Fk_AlunoHasValue to False.
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of serialized XML, since it is derived from the column
        ''' value and is not a column of its own.
        ''' </summary>
        <XmlIgnore> _
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                ' True exactly when the column is not NULL; a stored 0 counts as having a value.
                If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                ' Setting this to False writes NULL. Setting it to True acts only when the column
                ' is currently NULL, in which case it writes 0. For example, if the column is NULL
                ' and this is set to True, Fk_Aluno then reads 0 and this reads True; if the
                ' column holds 7, setting True leaves the 7 in place.
                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf value And tempValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_NivelDeEnsino")> _
        Public Property Fk_NivelDeEnsino() As Integer
            Get
                ' Same rule as Fk_Aluno: NULL becomes Nothing, which an Integer return turns into
                ' 0.
                Dim colvalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino)
                If colvalue Is Nothing Then
                    Return Nothing
                Else
                    Return colvalue
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_NivelDeEnsino, value)
            End Set
        End Property
        <XmlIgnore> _
        Public Property Fk_NivelDeEnsinoHasValue() As Boolean
            Get
                ' Reports NULL for FK_NivelDeEnsino in the same way as Fk_AlunoHasValue.
                If GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino)
                ' False writes NULL; True writes 0 only if the column is currently NULL.
                If Not value Then
                    SetColumnValue(Columns.Fk_NivelDeEnsino, Nothing)
                ElseIf value And tempValue Is Nothing Then
                    SetColumnValue(Columns.Fk_NivelDeEnsino, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_AnoEscolar")> _
        Public Property Fk_AnoEscolar() As Integer
            Get
                ' NULL in FK_AnoEscolar reads as 0; check Fk_AnoEscolarHasValue to tell it apart
                ' from a stored 0.
                Dim colvalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)
                If colvalue Is Nothing Then
                    Return Nothing
                Else
                    Return colvalue
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnoEscolar, value)
            End Set
        End Property
        <XmlIgnore> _
        Public Property Fk_AnoEscolarHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)
                ' Same toggle as the other HasValue setters: False clears the column to NULL, and
                ' True fills a NULL column with 0 while keeping any existing value.
                If Not value Then
                    SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
                ElseIf value And tempValue Is Nothing Then
                    SetColumnValue(Columns.Fk_AnoEscolar, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Descritor")> _
        Public Property Fk_Descritor() As Integer
            Get
                ' NULL in FK_Descritor reads as 0.
                Dim colvalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Descritor)
                If colvalue Is Nothing Then
                    Return Nothing
                Else
                    Return colvalue
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Descritor, value)
            End Set
        End Property
        <XmlIgnore> _
        Public Property Fk_DescritorHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Descritor) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Descritor)
                ' False writes NULL; True writes 0 only over a NULL column.
                If Not value Then
                    SetColumnValue(Columns.Fk_Descritor, Nothing)
                ElseIf value And tempValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Descritor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("RegistoDeObservacoes")> _
        Public Property RegistoDeObservacoes() As String
            Get
                ' String columns have no HasValue companion and no substitution, so the getter
                ' returns whatever GetColumnValue yields for a NULL column.
                Return GetColumnValue(Of String)(Columns.RegistoDeObservacoes)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.RegistoDeObservacoes, value)
            End Set
        End Property

        <XmlAttribute("Data")> _
        Public Property Data() As String
            Get
                ' Returns the stored text unchanged; any formatting or parsing of its contents is
                ' left to the caller.
                Return GetColumnValue(Of String)(Columns.Data)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Data, value)
            End Set
        End Property

        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                ' AnoLectivo follows the nullable integer pattern: NULL reads as 0.
                Dim colvalue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If colvalue Is Nothing Then
                    Return Nothing
                Else
                    Return colvalue
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property
        <XmlIgnore> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                ' False clears AnoLectivo to NULL; True writes 0 only if it is currently NULL.
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And tempValue Is Nothing Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                ' Reads as Date? so that NULL can be detected before it is converted to a
                ' non-nullable Date.
                Dim colvalue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If colvalue Is Nothing Then
                    ' A NULL CreatedOn is reported as midnight on 1900-01-01 instead of Nothing.
                    ' Code that compares dates should test CreatedOnHasValue first.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colvalue
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And tempValue Is Nothing Then
                    ' Setting the flag to True over a NULL column stores 1900-01-01, the same
                    ' value the getter already substitutes. The reading does not change, but the
                    ' row now holds a real date instead of NULL.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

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
                ' ModifiedOn uses the same NULL handling as CreatedOn.
                Dim colvalue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If colvalue Is Nothing Then
                    ' NULL is reported as 1900-01-01, not as Nothing.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colvalue
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                ' False writes NULL. True writes 1900-01-01 only when the column is NULL; an
                ' existing date stays unchanged.
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And tempValue Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Plain string pass-through with no NULL substitution.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
#End Region


#Region "ForeignKey Properties"
#End Region

#Region "Methods"
        ''' <summary>
        ''' Builds a new record through the parameterless constructor, so defaults are applied and
        ''' the record is marked new. It then copies every argument onto its property and saves,
        ''' which inserts a row. Because each integer and date parameter is non-nullable, this
        ''' method cannot leave any of those columns NULL; for example, a caller with no descriptor
        ''' must still pass a number such as 0. The key is not assigned because the database
        ''' generates it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_NivelDeEnsino As Integer, ByVal varFk_AnoEscolar As Integer, ByVal varFk_Descritor As Integer, ByVal varRegistoDeObservacoes As String, ByVal varData As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            Dim item As New PortfolioAluno()

            item.Fk_Aluno = varFk_Aluno

            item.Fk_NivelDeEnsino = varFk_NivelDeEnsino

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Fk_Descritor = varFk_Descritor

            item.RegistoDeObservacoes = varRegistoDeObservacoes

            item.Data = varData

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Save receives the current user's name. Inside an ASP.NET request it is taken from
            ' the request's user; outside a web context it comes from the thread's
            ' CurrentPrincipal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)

            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If
        End Sub

        ''' <summary>
        ''' Does not load the existing row. It builds a fresh record, assigns all twelve columns
        ''' including the key from the arguments, and saves. Every column is taken from the
        ''' arguments, so a caller who wants to keep a stored value must pass that value back in.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PortfolioAluno As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_NivelDeEnsino As Integer, ByVal varFk_AnoEscolar As Integer, ByVal varFk_Descritor As Integer, ByVal varRegistoDeObservacoes As String, ByVal varData As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            Dim item As New PortfolioAluno()

            item.Pk_PortfolioAluno = varPk_PortfolioAluno

            item.Fk_Aluno = varFk_Aluno

            item.Fk_NivelDeEnsino = varFk_NivelDeEnsino

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Fk_Descritor = varFk_Descritor

            item.RegistoDeObservacoes = varRegistoDeObservacoes

            item.Data = varData

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The constructor marked this record new. Without resetting the flag, Save would
            ' insert a new row instead of updating the row identified by varPk_PortfolioAluno.
            item.IsNew = False

            ' Chooses the user name the same way as Insert: the request user when
            ' HttpContext.Current exists, otherwise the thread principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)

            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If
        End Sub
#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 must match the first column added in GetTableSchema. Every accessor in this
        ''' region returns a column by position, not by name.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PortfolioAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Aluno, the second column added to the schema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NivelDeEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DescritorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property RegistoDeObservacoesColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is RegistoDeObservacoes, the first text column in the build order.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is CreatedOn. The four audit columns occupy indexes 8 to 11 in the order
                ' they were added.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is the last of the twelve columns. A column appended in GetTableSchema
                ' would take index 12.
                Return Schema.Columns(11)
            End Get
        End Property

#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names as shared strings. The properties above pass these to
        ''' GetColumnValue and SetColumnValue, and the Filter method of a collection class can match
        ''' them against property names without regard to case.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, and this field
            ''' satisfies that rule.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' Each value must equal the ColumnName set in GetTableSchema. Key and foreign-key
            ''' names use upper-case PK_ and FK_, while the matching property names use Pk_ and Fk_.
            ''' </summary>
            Public Shared Pk_PortfolioAluno As String = "PK_PortfolioAluno"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Fk_NivelDeEnsino As String = "FK_NivelDeEnsino"
            Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
            Public Shared Fk_Descritor As String = "FK_Descritor"
            Public Shared RegistoDeObservacoes As String = "RegistoDeObservacoes"
            Public Shared Data As String = "Data"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region
    End Class

End Namespace
