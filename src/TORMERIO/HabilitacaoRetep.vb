' Maps rows of the dbo.D_HabilitacaoRetep table, reached through the data provider registered as
' "SubSonicProviderIdentificacao", onto a SubSonic active record. Every constructor first calls
' SetSQLProps, which builds the table schema once per process, stores it in BaseSchema and
' registers it with the provider, so later loads, saves and queries can resolve the table by name.
' The typed properties read and write column values by the database names held in the Columns
' structure. Each nullable value column is paired with a HasValue property that tells a real value
' apart from the placeholder the getter returns for null. The shared Insert and Update fill a
' fresh record from arguments and save it under the current user's name. The typed column
' accessors index the schema by the position each column was added in.
Imports System
Imports System.Data
Imports System.Threading
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations


Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' Active record for the D_HabilitacaoRetep table.
    ''' </summary>
    <Serializable()> _
    Public Class HabilitacaoRetep
        Inherits ActiveRecord(Of HabilitacaoRetep)
#Region ".ctors and Default Settings"

#Region "Constructors"

        ''' <summary>
        ''' Parameterless constructor used for new rows. The schema must exist before SetDefaults
        ''' runs, because defaults are applied per schema column. MarkNew flags the record so a
        ''' later Save inserts a row rather than updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see cref="HabilitacaoRetep"/> class.
        ''' </summary>
        ''' <param name="useDatabaseDefaults">if set to <c>true</c> [use database defaults].</param>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' Unlike the parameterless constructor, this one never calls SetDefaults, so with
            ' useDatabaseDefaults False the record starts with no defaults applied at all.
            SetSQLProps()
            ' ForceDefaults is taken only when the caller asks for database defaults. It replaces
            ' the SetDefaults path rather than adding to it.
            If useDatabaseDefaults = True Then
                ForceDefaults()
            End If
            ' The record is flagged new in both branches, so Save will insert whichever defaults
            ' were chosen.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper over the base class SetDefaults, shared by the constructors that apply
        ''' ordinary defaults before marking new or loading.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
        ''' <summary>
        ''' Loads an existing row by its primary key value, which for this table is the
        ''' PK_HabilitacaoRetep integer.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Defaults are set first and LoadByKey runs afterward, so any column values read from
            ' the row replace those defaults.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching one column to a value. The columnName should be a database
        ''' column name, such as the strings in the Columns structure (for example "PAT", not
        ''' "Pat").
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Loading happens after defaults, so any column value read from the matching row
            ' replaces the default.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Entry point every constructor and the Schema property use to make sure the shared table
        ''' schema is built before any column access.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region


#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Shared, lazily initialized schema. The first read on a type that has not yet been
        ''' constructed builds the schema, so static users such as CreateQuery and the typed column
        ''' accessors work without creating an instance.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is only set at the end of GetTableSchema, so Nothing here means the
                ' build has not run yet.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' After SetSQLProps this is the same table object that was registered with the
                ' provider.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Declares the table and its eighteen columns in a fixed order, then publishes the schema.
        ''' That order is a contract: the typed column accessors near the end of the class read
        ''' Schema.Columns by index, so inserting, removing or reordering an Add call shifts every
        ''' accessor after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guards against building and registering the schema more than once, because every
            ' constructor call reaches this method.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("D_HabilitacaoRetep", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                ' The schema name is combined with the table name when the library builds SQL for
                ' this table.
                schemaTable.SchemaName = "dbo"

                'Columns
                Dim colvarPkHabilitacaoRetep As New TableSchema.TableColumn(schemaTable)
                ' Primary key column. It is the only column marked not nullable, and it is the key
                ' LoadByKey and Update rely on.
                colvarPkHabilitacaoRetep.ColumnName = "PK_HabilitacaoRetep"
                colvarPkHabilitacaoRetep.DataType = DbType.Int32
                colvarPkHabilitacaoRetep.MaxLength = 0
                ' Auto increment means the database assigns the key on insert. Insert therefore
                ' never sets it, while Update must supply it to identify the row.
                colvarPkHabilitacaoRetep.AutoIncrement = True
                colvarPkHabilitacaoRetep.IsNullable = False
                colvarPkHabilitacaoRetep.IsPrimaryKey = True
                colvarPkHabilitacaoRetep.IsForeignKey = False
                colvarPkHabilitacaoRetep.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkHabilitacaoRetep)

                ' Nullable integer column. The CodInterno property reads null as 0, and
                ' CodInternoHasValue tells a stored null apart from a stored 0.
                Dim colvarCodInterno As New TableSchema.TableColumn(schemaTable)
                colvarCodInterno.ColumnName = "CodInterno"
                colvarCodInterno.DataType = DbType.Int32
                colvarCodInterno.MaxLength = 0
                colvarCodInterno.AutoIncrement = False
                colvarCodInterno.IsNullable = True
                colvarCodInterno.IsPrimaryKey = False
                colvarCodInterno.IsForeignKey = False
                colvarCodInterno.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodInterno)

                ' The schema does not mark this column as a foreign key, even though its name
                ' suggests one, so any code that reads foreign key flags from the schema will not
                ' treat it as a relation.
                Dim colvarFkAluno As New TableSchema.TableColumn(schemaTable)
                colvarFkAluno.ColumnName = "FK_Aluno"
                colvarFkAluno.DataType = DbType.Int32
                colvarFkAluno.MaxLength = 0
                colvarFkAluno.AutoIncrement = False
                colvarFkAluno.IsNullable = True
                colvarFkAluno.IsPrimaryKey = False
                colvarFkAluno.IsForeignKey = False
                colvarFkAluno.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkAluno)

                ' AnsiString columns map to non-Unicode text. MaxLength 500 is the declared width
                ' the library sees for Curso values.
                Dim colvarCurso As New TableSchema.TableColumn(schemaTable)
                colvarCurso.ColumnName = "Curso"
                colvarCurso.DataType = DbType.AnsiString
                colvarCurso.MaxLength = 500
                colvarCurso.AutoIncrement = False
                colvarCurso.IsNullable = True
                colvarCurso.IsPrimaryKey = False
                colvarCurso.IsForeignKey = False
                colvarCurso.IsReadOnly = False
                schemaTable.Columns.Add(colvarCurso)

                ' The three ConclusaoNN columns share one pattern: nullable DateTime values whose
                ' getters return 1 January 1900 when the column is null.
                Dim colvarConclusao10 As New TableSchema.TableColumn(schemaTable)
                colvarConclusao10.ColumnName = "Conclusao10"
                colvarConclusao10.DataType = DbType.DateTime
                colvarConclusao10.MaxLength = 0
                colvarConclusao10.AutoIncrement = False
                colvarConclusao10.IsNullable = True
                colvarConclusao10.IsPrimaryKey = False
                colvarConclusao10.IsForeignKey = False
                colvarConclusao10.IsReadOnly = False
                schemaTable.Columns.Add(colvarConclusao10)

                Dim colvarConclusao11 As New TableSchema.TableColumn(schemaTable)
                colvarConclusao11.ColumnName = "Conclusao11"
                colvarConclusao11.DataType = DbType.DateTime
                colvarConclusao11.MaxLength = 0
                colvarConclusao11.AutoIncrement = False
                colvarConclusao11.IsNullable = True
                colvarConclusao11.IsPrimaryKey = False
                colvarConclusao11.IsForeignKey = False
                colvarConclusao11.IsReadOnly = False
                schemaTable.Columns.Add(colvarConclusao11)

                Dim colvarConclusao12 As New TableSchema.TableColumn(schemaTable)
                colvarConclusao12.ColumnName = "Conclusao12"
                colvarConclusao12.DataType = DbType.DateTime
                colvarConclusao12.MaxLength = 0
                colvarConclusao12.AutoIncrement = False
                colvarConclusao12.IsNullable = True
                colvarConclusao12.IsPrimaryKey = False
                colvarConclusao12.IsForeignKey = False
                colvarConclusao12.IsReadOnly = False
                schemaTable.Columns.Add(colvarConclusao12)

                ' Media, PAT, Livro and Folha are nullable Double columns whose getters read null
                ' as 0.0.
                Dim colvarMedia As New TableSchema.TableColumn(schemaTable)
                colvarMedia.ColumnName = "Media"
                colvarMedia.DataType = DbType.Double
                colvarMedia.MaxLength = 0
                colvarMedia.AutoIncrement = False
                colvarMedia.IsNullable = True
                colvarMedia.IsPrimaryKey = False
                colvarMedia.IsForeignKey = False
                colvarMedia.IsReadOnly = False
                schemaTable.Columns.Add(colvarMedia)

                ' The database name here is upper case "PAT", while the property and XML attribute
                ' use "Pat". The Columns structure holds the database spelling, so code that names
                ' columns directly must use "PAT".
                Dim colvarPat As New TableSchema.TableColumn(schemaTable)
                colvarPat.ColumnName = "PAT"
                colvarPat.DataType = DbType.Double
                colvarPat.MaxLength = 0
                colvarPat.AutoIncrement = False
                colvarPat.IsNullable = True
                colvarPat.IsPrimaryKey = False
                colvarPat.IsForeignKey = False
                colvarPat.IsReadOnly = False
                schemaTable.Columns.Add(colvarPat)

                Dim colvarLivro As New TableSchema.TableColumn(schemaTable)
                colvarLivro.ColumnName = "Livro"
                colvarLivro.DataType = DbType.Double
                colvarLivro.MaxLength = 0
                colvarLivro.AutoIncrement = False
                colvarLivro.IsNullable = True
                colvarLivro.IsPrimaryKey = False
                colvarLivro.IsForeignKey = False
                colvarLivro.IsReadOnly = False
                schemaTable.Columns.Add(colvarLivro)

                Dim colvarFolha As New TableSchema.TableColumn(schemaTable)
                colvarFolha.ColumnName = "Folha"
                colvarFolha.DataType = DbType.Double
                colvarFolha.MaxLength = 0
                colvarFolha.AutoIncrement = False
                colvarFolha.IsNullable = True
                colvarFolha.IsPrimaryKey = False
                colvarFolha.IsForeignKey = False
                colvarFolha.IsReadOnly = False
                schemaTable.Columns.Add(colvarFolha)

                ' Nullable Boolean, so the column has three states: true, false and null. The
                ' Ativa getter folds null into False.
                Dim colvarAtiva As New TableSchema.TableColumn(schemaTable)
                colvarAtiva.ColumnName = "Ativa"
                colvarAtiva.DataType = DbType.Boolean
                colvarAtiva.MaxLength = 0
                colvarAtiva.AutoIncrement = False
                colvarAtiva.IsNullable = True
                colvarAtiva.IsPrimaryKey = False
                colvarAtiva.IsForeignKey = False
                colvarAtiva.IsReadOnly = False
                schemaTable.Columns.Add(colvarAtiva)

                ' The audit columns (Created, Modified and Deleted, each with On and By) are
                ' ordinary nullable columns in this schema. Each "On" column is a DateTime and
                ' each "By" column is AnsiString with width 250.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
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
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' DeletedOn and DeletedBy are plain columns like the others, and nothing in this
                ' class reads them when loading or querying rows.
                Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedBy)

                ' Publishing BaseSchema here satisfies the Schema property's Nothing check, so
                ' later calls return this table instead of rebuilding it.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacaoRetep", schemaTable)
            End If
        End Sub

#End Region
        ''' <summary>
        ''' Creates a new <see cref="Query"/> instance for this table
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function CreateQuery() As Query
            ' Reading Schema builds the schema on first use if needed, so a query can be created
            ' before any record instance exists.
            Return New Query(Schema)
        End Function

#Region "Properties"
        <XmlAttribute("Pk_HabilitacaoRetep")> _
        Public Property Pk_HabilitacaoRetep() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacaoRetep)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_HabilitacaoRetep, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullable column exposed as a non-nullable Integer. Use CodInternoHasValue to tell a null
        ''' from a real 0.
        ''' </summary>
        <XmlAttribute("CodInterno")> _
        Public Property CodInterno() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
                If Not result.HasValue Then
                    ' Returning Nothing from an Integer property yields 0. For example, a row
                    ' whose CodInterno is null reads as 0, the same as a row that stores 0.
                    Return Nothing
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning through this setter always stores a value, never null. Clearing the
                ' column to null goes through CodInternoHasValue = False.
                SetColumnValue(Columns.CodInterno, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports whether CodInterno holds a value and lets callers clear it or give it a
        ''' placeholder without going through the Integer property.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CodInternoHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
                ' Three cases. False stores null whatever the current value is. True on a null
                ' column stores 0. True on a column that already has a value leaves it alone, so
                ' setting it to True never overwrites an existing 42.
                If Not value Then
                    SetColumnValue(Columns.CodInterno, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.CodInterno, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same null-as-0 pattern as CodInterno. Pair it with Fk_AlunoHasValue when 0 may be a real
        ''' value.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not result.HasValue Then
                    ' Nothing converts to 0 for Integer, so a null FK_Aluno reads as 0.
                    Return Nothing
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting this to False stores null in FK_Aluno. Setting it to True fills 0 only when the
        ''' column is currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Plain string pass-through with no placeholder, so a null column comes back as whatever
        ''' GetColumnValue gives for a null String.
        ''' </summary>
        <XmlAttribute("Curso")> _
        Public Property Curso() As String
            Get
                Return GetColumnValue(Of String)(Columns.Curso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Curso, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullable DateTime exposed as a non-nullable DateTime. Null reads as 1 January 1900, so
        ''' the conclusion date can only be trusted when Conclusao10HasValue is True.
        ''' </summary>
        <XmlAttribute("Conclusao10")> _
        Public Property Conclusao10() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao10)
                If Not result.HasValue Then
                    ' 1 January 1900 is the placeholder for null. The matching HasValue setter
                    ' writes the same date, which keeps read-back and placeholder consistent.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Conclusao10, value)
            End Set
        End Property
        ''' <summary>
        ''' This property is the only way to tell a real 1900-01-01 value from a null column,
        ''' because Conclusao10 returns that date in both cases.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Conclusao10HasValue() As Boolean
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao10)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao10)
                ' False stores null. True on a null column stores 1900-01-01. True on a column
                ' that already holds a date leaves that date alone.
                If Not value Then
                    SetColumnValue(Columns.Conclusao10, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Conclusao10, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same null-as-1900-01-01 pattern as Conclusao10, for the Conclusao11 column.
        ''' </summary>
        <XmlAttribute("Conclusao11")> _
        Public Property Conclusao11() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao11)
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Conclusao11, value)
            End Set
        End Property
        ''' <summary>
        ''' Mirrors Conclusao10HasValue: False clears to null, and True fills 1900-01-01 only when
        ''' the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Conclusao11HasValue() As Boolean
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao11)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao11)
                If Not value Then
                    SetColumnValue(Columns.Conclusao11, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Conclusao11, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same null-as-1900-01-01 pattern, for the Conclusao12 column.
        ''' </summary>
        <XmlAttribute("Conclusao12")> _
        Public Property Conclusao12() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao12)
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Conclusao12, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears Conclusao12 to null. True supplies the 1900-01-01 placeholder only when the
        ''' column is empty.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Conclusao12HasValue() As Boolean
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao12)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao12)
                If Not value Then
                    SetColumnValue(Columns.Conclusao12, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Conclusao12, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Nullable Double exposed as Double. Check MediaHasValue before treating 0.0 as a real
        ''' average.
        ''' </summary>
        <XmlAttribute("Media")> _
        Public Property Media() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
                If Not result.HasValue Then
                    ' For Double, Nothing converts to 0.0, so a null Media and a stored 0 read the
                    ' same.
                    Return Nothing
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Media, value)
            End Set
        End Property
        ''' <summary>
        ''' False stores null in Media. True stores 0 only when the column is currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MediaHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
                If Not value Then
                    SetColumnValue(Columns.Media, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Media, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads and writes the database column "PAT". A null column reads as 0.0.
        ''' </summary>
        <XmlAttribute("Pat")> _
        Public Property Pat() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Pat)
                If Not result.HasValue Then
                    Return Nothing
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Pat, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears PAT to null. True fills 0 only when PAT is null, leaving an existing value
        ''' such as 7.5 in place.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PatHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Pat)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Pat)
                If Not value Then
                    SetColumnValue(Columns.Pat, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Pat, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Nullable Double for the Livro column. A null column reads as 0.0.
        ''' </summary>
        <XmlAttribute("Livro")> _
        Public Property Livro() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Livro)
                If Not result.HasValue Then
                    Return Nothing
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Livro, value)
            End Set
        End Property
        ''' <summary>
        ''' Same three-case rule as the other HasValue setters: False clears, True fills 0 only when
        ''' the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property LivroHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Livro)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Livro)
                If Not value Then
                    SetColumnValue(Columns.Livro, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Livro, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Nullable Double for the Folha column. A null column reads as 0.0.
        ''' </summary>
        <XmlAttribute("Folha")> _
        Public Property Folha() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Folha)
                If Not result.HasValue Then
                    Return Nothing
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Folha, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears Folha to null. True gives it 0 only if it is currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FolhaHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Folha)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Folha)
                If Not value Then
                    SetColumnValue(Columns.Folha, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Folha, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null reads as False, so an unset flag and an explicit false look the same through this
        ''' getter. Use AtivaHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Ativa")> _
        Public Property Ativa() As Boolean
            Get
                Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativa)
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Ativa, value)
            End Set
        End Property
        ''' <summary>
        ''' The only way to detect a null Ativa, since the Ativa getter returns False for both null
        ''' and false.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AtivaHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativa)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativa)
                ' False stores null. True on a null column stores False, leaving the flag present
                ' but not set. True on a column that already holds True or False changes nothing.
                If Not value Then
                    SetColumnValue(Columns.Ativa, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.Ativa, False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Null reads as 1900-01-01, the same placeholder as the Conclusao columns.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears CreatedOn to null. True fills 1900-01-01 only when the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' String audit column with no placeholder handling. The schema declares a width of 250.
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
        ''' Null reads as 1900-01-01. Use ModifiedOnHasValue to tell that placeholder from a real
        ''' date.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Same rule as the other date HasValue setters: False stores null, and True stores
        ''' 1900-01-01 only into a null column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' String audit column with a schema width of 250, read and written without conversion.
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
        ''' Null reads as 1900-01-01. Use DeletedOnHasValue before treating the returned date as
        ''' real.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears DeletedOn to null. True fills the 1900-01-01 placeholder only if the column
        ''' is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If result.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And (Not result.HasValue) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' String audit column with a schema width of 250, read and written without conversion.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
#End Region
#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao10 As DateTime, ByVal varConclusao11 As DateTime, ByVal varConclusao12 As DateTime, ByVal varMedia As Double, ByVal varPat As Double, ByVal varLivro As Double, ByVal varFolha As Double, ByVal varAtiva As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor applies defaults and marks the record new, so the Save
            ' below inserts. The key is never assigned because the database generates it.
            Dim item As New HabilitacaoRetep()

            ' Every non-key column is assigned through its typed setter, and those setters always
            ' store a value. A row inserted here therefore never has null in a value column; a
            ' caller wanting no date has to pass a placeholder such as 1900-01-01.
            item.CodInterno = varCodInterno

            item.Fk_Aluno = varFk_Aluno

            item.Curso = varCurso

            item.Conclusao10 = varConclusao10

            item.Conclusao11 = varConclusao11

            item.Conclusao12 = varConclusao12

            item.Media = varMedia

            item.Pat = varPat

            item.Livro = varLivro

            item.Folha = varFolha

            item.Ativa = varAtiva

            ' The audit values are taken from the caller like any other column, not filled in
            ' here.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy


            ' Inside a web request, the request user's name is handed to Save. Outside one, the
            ' name comes from the thread's principal.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                ' Thread.CurrentPrincipal supplies the identity when no HttpContext exists, for
                ' example in non-web callers.
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varPk_HabilitacaoRetep As Integer, ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao10 As DateTime, ByVal varConclusao11 As DateTime, ByVal varConclusao12 As DateTime, ByVal varMedia As Double, ByVal varPat As Double, ByVal varLivro As Double, ByVal varFolha As Double, ByVal varAtiva As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Builds a detached record instead of loading the existing row, so every column is
            ' written from the arguments. A caller must pass the current value of any column it
            ' does not mean to change.
            Dim item As New HabilitacaoRetep()

            ' The key picks which row the update targets. It must be an existing
            ' PK_HabilitacaoRetep, or the update affects no row.
            item.Pk_HabilitacaoRetep = varPk_HabilitacaoRetep

            item.CodInterno = varCodInterno

            item.Fk_Aluno = varFk_Aluno

            item.Curso = varCurso

            item.Conclusao10 = varConclusao10

            item.Conclusao11 = varConclusao11

            item.Conclusao12 = varConclusao12

            item.Media = varMedia

            item.Pat = varPat

            item.Livro = varLivro

            item.Folha = varFolha

            item.Ativa = varAtiva

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Clearing IsNew after the constructor's MarkNew makes Save issue an update for the
            ' assigned key instead of an insert.
            item.IsNew = False
            ' Same user-name choice as Insert: the request user inside a web request, and the
            ' thread principal otherwise.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region
#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column accessor returns the schema column at a fixed index. Index 0 is
        ''' PK_HabilitacaoRetep only because it was the first column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacaoRetepColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the schema on demand, so these accessors work even before
                ' any instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodInternoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is CodInterno, the second Add in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Conclusao10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Conclusao11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Conclusao12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is Media, the eighth column added. Reordering the Add calls would
                ' silently return a different column here.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property PatColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is the database column "PAT", the ninth column added.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property LivroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property FolhaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property AtivaColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is Ativa, the twelfth column added.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is DeletedBy, the last of the eighteen columns added, so it is also the
                ' highest valid index.
                Return Schema.Columns(17)
            End Get
        End Property
#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every property getter and setter. The field
        ''' names follow the property spelling, while the string values follow the database
        ''' spelling, for example Pat holds "PAT".
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A VB Structure must declare at least one instance member, and this field meets that
            ''' rule. Nothing in the class reads it.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' These are Shared fields rather than constants, so they are assignable at run time.
            ''' Changing one would redirect every property that uses it to another column name.
            ''' </summary>
            Public Shared Pk_HabilitacaoRetep As String = "PK_HabilitacaoRetep"
            Public Shared CodInterno As String = "CodInterno"
            ''' <summary>
            ''' The value carries the database's upper-case "FK_" prefix, even though the property
            ''' is spelled Fk_Aluno.
            ''' </summary>
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Curso As String = "Curso"
            Public Shared Conclusao10 As String = "Conclusao10"
            Public Shared Conclusao11 As String = "Conclusao11"
            Public Shared Conclusao12 As String = "Conclusao12"
            Public Shared Media As String = "Media"
            ''' <summary>
            ''' The value is the upper-case database name "PAT", so Pat and PatHasValue reach the
            ''' same column the schema declared.
            ''' </summary>
            Public Shared Pat As String = "PAT"
            Public Shared Livro As String = "Livro"
            Public Shared Folha As String = "Folha"
            Public Shared Ativa As String = "Ativa"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"

        End Structure

#End Region

    End Class
End Namespace
