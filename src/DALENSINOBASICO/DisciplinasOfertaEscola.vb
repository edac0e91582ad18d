' Maps rows of the C_DisciplinasOfertaEscola table to an active-record object built on SubSonic's
' ActiveRecord base. A shared table schema of thirteen columns is built lazily and registered once
' with the SubSonicProviderEnsinoBasico provider. Every constructor, the Schema and CreateQuery
' accessors, and the positional column accessors all rely on that one schema. Instance properties
' read and write values through the column names held in the Columns structure, turning database
' nulls into fixed fallback values, while companion HasValue properties expose and control the
' null state. The shared Insert and Update helpers fill a fresh instance from their arguments and
' save it under the current web or thread user's name.
Imports System
Imports System.Data
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Table: C_DisciplinasOfertaEscola
    ''' Primary Key: Pk_DisciplinaOferta
    ''' </summary>
    <Serializable()> _
    Public Partial Class DisciplinasOfertaEscola
        Inherits ActiveRecord(Of DisciplinasOfertaEscola)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved row. The schema is built first so the base class knows the columns,
        ''' then SetDefaults applies defaults, and MarkNew flags the object so a later Save inserts
        ''' rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
        ''' useDatabaseDefaults is True it calls ForceDefaults instead; when it is False no defaults
        ''' are applied at all. The object is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the base-class SetDefaults so the parameterless, key and column-value constructors
        ''' share one call point.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row whose primary key equals keyID. Defaults are applied before the
        ''' load, and MarkNew is not called here, unlike the first two constructors.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row through the base LoadByParam, matching columnName against columnValue. The
        ''' strings in the Columns structure give the database spellings, such as
        ''' PK_DisciplinaOferta with its upper-case prefix.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema property route through here. GetTableSchema only builds
        ''' anything while IsSchemaInitialized is False, so repeated calls do no rebuilding.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema lazily on first access. This lets shared members such as CreateQuery
        ''' and the typed column properties work even before any instance has been constructed.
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
        ''' Builds the table definition column by column and publishes it both to BaseSchema and to
        ''' the provider's schema list. The IsSchemaInitialized guard keeps a second call from
        ''' rebuilding the schema or adding it again.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("C_DisciplinasOfertaEscola", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The collection is filled in a fixed order. The typed column properties further
                ' down read columns by index 0 to 12, so inserting, removing or reordering a
                ' column here shifts every one of them.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkDisciplinaOferta As New TableSchema.TableColumn(schema)
                ' The database name uses the upper-case PK_ prefix, while the property and its XML
                ' attribute use Pk_. Value lookups go through Columns.Pk_DisciplinaOferta, which
                ' holds this exact database spelling.
                colvarPkDisciplinaOferta.ColumnName = "PK_DisciplinaOferta"
                colvarPkDisciplinaOferta.DataType = DbType.Int32
                colvarPkDisciplinaOferta.MaxLength = 0
                ' Marked as auto-increment and primary key, so Insert never assigns it and the
                ' value comes from the database. Update must pass it so the right row is targeted.
                colvarPkDisciplinaOferta.AutoIncrement = True
                colvarPkDisciplinaOferta.IsNullable = False
                colvarPkDisciplinaOferta.IsPrimaryKey = True
                colvarPkDisciplinaOferta.IsForeignKey = False
                colvarPkDisciplinaOferta.IsReadOnly = False

                schema.Columns.Add(colvarPkDisciplinaOferta)

                Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
                colvarFkDisciplina.ColumnName = "FK_Disciplina"
                colvarFkDisciplina.DataType = DbType.Int32
                colvarFkDisciplina.MaxLength = 0
                colvarFkDisciplina.AutoIncrement = False
                ' Declared nullable, which is why the Fk_Disciplina property reads it as
                ' Nullable(Of Integer) and pairs it with Fk_DisciplinaHasValue.
                colvarFkDisciplina.IsNullable = True
                colvarFkDisciplina.IsPrimaryKey = False
                colvarFkDisciplina.IsForeignKey = False
                colvarFkDisciplina.IsReadOnly = False

                schema.Columns.Add(colvarFkDisciplina)

                Dim colvarUso7Ano As New TableSchema.TableColumn(schema)
                colvarUso7Ano.ColumnName = "Uso7Ano"
                ' This column and the five other Uso columns are all nullable Booleans defined the
                ' same way. Their getters report False for a null.
                colvarUso7Ano.DataType = DbType.Boolean
                colvarUso7Ano.MaxLength = 0
                colvarUso7Ano.AutoIncrement = False
                colvarUso7Ano.IsNullable = True
                colvarUso7Ano.IsPrimaryKey = False
                colvarUso7Ano.IsForeignKey = False
                colvarUso7Ano.IsReadOnly = False

                schema.Columns.Add(colvarUso7Ano)

                Dim colvarUso8Ano As New TableSchema.TableColumn(schema)
                colvarUso8Ano.ColumnName = "Uso8Ano"
                colvarUso8Ano.DataType = DbType.Boolean
                colvarUso8Ano.MaxLength = 0
                colvarUso8Ano.AutoIncrement = False
                colvarUso8Ano.IsNullable = True
                colvarUso8Ano.IsPrimaryKey = False
                colvarUso8Ano.IsForeignKey = False
                colvarUso8Ano.IsReadOnly = False

                schema.Columns.Add(colvarUso8Ano)

                Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                ' Declared nullable, so AnoLectivo gets a HasValue companion like the other
                ' nullable value-type columns.
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False

                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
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
                ' AnsiString limited to 50 characters. Nothing in this class shortens a longer
                ' value before it is saved.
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

                ' Uso9Ano is added after the audit columns, so its index is 9 rather than sitting
                ' next to Uso8Ano at 3. Uso9AnoColumn relies on that position.
                Dim colvarUso9Ano As New TableSchema.TableColumn(schema)
                colvarUso9Ano.ColumnName = "Uso9Ano"
                colvarUso9Ano.DataType = DbType.Boolean
                colvarUso9Ano.MaxLength = 0
                colvarUso9Ano.AutoIncrement = False
                colvarUso9Ano.IsNullable = True
                colvarUso9Ano.IsPrimaryKey = False
                colvarUso9Ano.IsForeignKey = False
                colvarUso9Ano.IsReadOnly = False

                schema.Columns.Add(colvarUso9Ano)

                Dim colvarUso7AnoComp As New TableSchema.TableColumn(schema)
                colvarUso7AnoComp.ColumnName = "Uso7AnoComp"
                colvarUso7AnoComp.DataType = DbType.Boolean
                colvarUso7AnoComp.MaxLength = 0
                colvarUso7AnoComp.AutoIncrement = False
                colvarUso7AnoComp.IsNullable = True
                colvarUso7AnoComp.IsPrimaryKey = False
                colvarUso7AnoComp.IsForeignKey = False
                colvarUso7AnoComp.IsReadOnly = False

                schema.Columns.Add(colvarUso7AnoComp)

                Dim colvarUso8AnoComp As New TableSchema.TableColumn(schema)
                colvarUso8AnoComp.ColumnName = "Uso8AnoComp"
                colvarUso8AnoComp.DataType = DbType.Boolean
                colvarUso8AnoComp.MaxLength = 0
                colvarUso8AnoComp.AutoIncrement = False
                colvarUso8AnoComp.IsNullable = True
                colvarUso8AnoComp.IsPrimaryKey = False
                colvarUso8AnoComp.IsForeignKey = False
                colvarUso8AnoComp.IsReadOnly = False

                schema.Columns.Add(colvarUso8AnoComp)

                Dim colvarUso9AnoComp As New TableSchema.TableColumn(schema)
                colvarUso9AnoComp.ColumnName = "Uso9AnoComp"
                colvarUso9AnoComp.DataType = DbType.Boolean
                colvarUso9AnoComp.MaxLength = 0
                colvarUso9AnoComp.AutoIncrement = False
                colvarUso9AnoComp.IsNullable = True
                colvarUso9AnoComp.IsPrimaryKey = False
                colvarUso9AnoComp.IsForeignKey = False
                colvarUso9AnoComp.IsReadOnly = False

                schema.Columns.Add(colvarUso9AnoComp)

                ' Assigned before registration so that Schema and the typed column properties
                ' return this same object. It is then registered under the table name with the
                ' same provider name that was used to create it.
                BaseSchema = schema
                ' Add this TableSchema to the Schemas collection in the SubSonic.DataService class.
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_DisciplinasOfertaEscola", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Returns a query bound to this table. Going through Schema makes sure the schema is built
        ''' first if it has not been yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Properties"

        ''' <summary>
        ''' Read directly as Integer with no null fallback, because the schema declares this column
        ''' as not nullable.
        ''' </summary>
        <XmlAttribute("Pk_DisciplinaOferta")> _
        Public Property Pk_DisciplinaOferta() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_DisciplinaOferta)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DisciplinaOferta, value)
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                ' Reads the column as Nullable(Of Integer) so that a database null becomes 0. A
                ' caller cannot tell a stored 0 from a null here and must check
                ' Fk_DisciplinaHasValue.
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Integer))(Columns.Fk_Disciplina))
                Return If(___val Is Nothing, CType(0, Integer), ___val)
            End Get
            Set(ByVal value As Integer)
                ' Always stores a concrete integer, so setting this property clears any null.
                ' Assigning 0 stores 0, not a null.
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter is True when the column holds a value. Setting False writes null. Setting
        ''' True writes 0 only if the column is currently null and leaves an existing value
        ''' untouched; for example, 42 stays 42.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Integer))(Columns.Fk_Disciplina))
                ' The ElseIf branch runs only when value is True, so its test reduces to the
                ' column being null. Is binds tighter than And, so the condition reads as value
                ' And (___val Is Nothing).
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.Fk_Disciplina, CType(0, Integer))
                End If
            End Set
        End Property

        <XmlAttribute("Uso7Ano")> _
        Public Property Uso7Ano() As Boolean
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso7Ano))
                ' A null reads as False, the same as a stored False. Uso7AnoHasValue is the only
                ' way to tell the two apart.
                Return If(___val Is Nothing, CType(False, Boolean), ___val)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Uso7Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Uso7AnoHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso7Ano) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso7Ano))
                If Not value Then
                    SetColumnValue(Columns.Uso7Ano, Nothing)
                ElseIf value And ___val Is Nothing Then
                    ' Switching HasValue on for a null column stores False, which matches what the
                    ' getter was already reporting. The visible value does not change, only its
                    ' null state.
                    SetColumnValue(Columns.Uso7Ano, CType(False, Boolean))
                End If
            End Set
        End Property

        <XmlAttribute("Uso8Ano")> _
        Public Property Uso8Ano() As Boolean
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso8Ano))
                ' Same null-to-False rule as Uso7Ano; Uso8AnoHasValue separates a stored False
                ' from a null.
                Return If(___val Is Nothing, CType(False, Boolean), ___val)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Uso8Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Uso8AnoHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso8Ano) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso8Ano))
                If Not value Then
                    SetColumnValue(Columns.Uso8Ano, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.Uso8Ano, CType(False, Boolean))
                End If
            End Set
        End Property

        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Integer))(Columns.AnoLectivo))
                ' A null reads as 0, so an AnoLectivo of 0 can mean either a stored zero or no
                ' value. Check AnoLectivoHasValue to tell them apart.
                Return If(___val Is Nothing, CType(0, Integer), ___val)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Integer))(Columns.AnoLectivo))
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.AnoLectivo, CType(0, Integer))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Date))(Columns.CreatedOn))
                ' A null CreatedOn reads as the fixed fallback date built here rather than
                ' Nothing. Check CreatedOnHasValue before treating the result as a real timestamp.
                Return If(___val Is Nothing, CType(New Date(1900, 1, 1), Date), ___val)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Date))(Columns.CreatedOn))
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And ___val Is Nothing Then
                    ' Uses the same fallback date as the getter. Enabling HasValue on a null
                    ' column therefore changes what is stored but not what the getter returns.
                    SetColumnValue(Columns.CreatedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Strings are reference types, so a null column comes back as Nothing directly.
                ' The two string columns have no HasValue companion.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Date))(Columns.ModifiedOn))
                ' Uses the same fallback-date rule as CreatedOn; ModifiedOnHasValue reveals
                ' whether the column is really null.
                Return If(___val Is Nothing, CType(New Date(1900, 1, 1), Date), ___val)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Date))(Columns.ModifiedOn))
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, CType(New Date(1900, 1, 1), Date))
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

        <XmlAttribute("Uso9Ano")> _
        Public Property Uso9Ano() As Boolean
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso9Ano))
                ' Null reads as False, like the other Uso columns.
                Return If(___val Is Nothing, CType(False, Boolean), ___val)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Uso9Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Uso9AnoHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso9Ano) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso9Ano))
                If Not value Then
                    SetColumnValue(Columns.Uso9Ano, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.Uso9Ano, CType(False, Boolean))
                End If
            End Set
        End Property

        <XmlAttribute("Uso7AnoComp")> _
        Public Property Uso7AnoComp() As Boolean
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso7AnoComp))
                ' Null reads as False; Uso7AnoCompHasValue separates that from a stored False.
                Return If(___val Is Nothing, CType(False, Boolean), ___val)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Uso7AnoComp, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Uso7AnoCompHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso7AnoComp) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso7AnoComp))
                If Not value Then
                    SetColumnValue(Columns.Uso7AnoComp, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.Uso7AnoComp, CType(False, Boolean))
                End If
            End Set
        End Property

        <XmlAttribute("Uso8AnoComp")> _
        Public Property Uso8AnoComp() As Boolean
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso8AnoComp))
                ' Null reads as False, so a caller needs Uso8AnoCompHasValue to see whether the
                ' column was set.
                Return If(___val Is Nothing, CType(False, Boolean), ___val)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Uso8AnoComp, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Uso8AnoCompHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso8AnoComp) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso8AnoComp))
                If Not value Then
                    SetColumnValue(Columns.Uso8AnoComp, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.Uso8AnoComp, CType(False, Boolean))
                End If
            End Set
        End Property

        <XmlAttribute("Uso9AnoComp")> _
        Public Property Uso9AnoComp() As Boolean
            Get
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso9AnoComp))
                ' Null reads as False, the last of the six Uso columns handled this way.
                Return If(___val Is Nothing, CType(False, Boolean), ___val)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Uso9AnoComp, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Uso9AnoCompHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso9AnoComp) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim ___val = (GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.Uso9AnoComp))
                If Not value Then
                    ' Clearing HasValue writes null even when the column held True, so the getter
                    ' then reports False.
                    SetColumnValue(Columns.Uso9AnoComp, Nothing)
                ElseIf value And ___val Is Nothing Then
                    SetColumnValue(Columns.Uso9AnoComp, CType(False, Boolean))
                End If
            End Set
        End Property

#End Region

        '''<summary>
        '''Inserts a record, can be used with the Object Query Builder
        '''</summary>
        Public Shared Sub Insert(ByVal varFk_Disciplina As Integer, ByVal varUso7Ano As Boolean, ByVal varUso8Ano As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varUso9Ano As Boolean, ByVal varUso7AnoComp As Boolean, ByVal varUso8AnoComp As Boolean, ByVal varUso9AnoComp As Boolean)
            ' The new instance gets defaults and is marked new, so Save performs an insert. The
            ' primary key is left unset because the column is auto-increment.
            Dim item As New DisciplinasOfertaEscola()

            ' Each argument goes through its property setter, so every nullable column is stored
            ' with a concrete value. This helper cannot insert a null; for example, varAnoLectivo
            ' 0 stores 0.
            item.Fk_Disciplina = varFk_Disciplina

            item.Uso7Ano = varUso7Ano

            item.Uso8Ano = varUso8Ano

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Uso9Ano = varUso9Ano

            item.Uso7AnoComp = varUso7AnoComp

            item.Uso8AnoComp = varUso8AnoComp

            item.Uso9AnoComp = varUso9AnoComp

            ' Save receives the user name of the current web request when one exists. Otherwise
            ' the current thread principal supplies the name, which lets the helper run outside
            ' ASP.NET.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        '''Updates a record, can be used with the Object Query Builder
        '''</summary>
        Public Shared Sub Update(ByVal varPk_DisciplinaOferta As Integer, ByVal varFk_Disciplina As Integer, ByVal varUso7Ano As Boolean, ByVal varUso8Ano As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varUso9Ano As Boolean, ByVal varUso7AnoComp As Boolean, ByVal varUso8AnoComp As Boolean, ByVal varUso9AnoComp As Boolean)
            ' Builds the row in memory instead of loading it, so nothing is read first. Every
            ' column, including CreatedOn and CreatedBy, is overwritten with the arguments.
            Dim item As New DisciplinasOfertaEscola()

            ' The key chooses which row the update targets.
            item.Pk_DisciplinaOferta = varPk_DisciplinaOferta

            item.Fk_Disciplina = varFk_Disciplina

            item.Uso7Ano = varUso7Ano

            item.Uso8Ano = varUso8Ano

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Uso9Ano = varUso9Ano

            item.Uso7AnoComp = varUso7AnoComp

            item.Uso8AnoComp = varUso8AnoComp

            item.Uso9AnoComp = varUso9AnoComp

            ' Clearing IsNew after the fields are set makes Save issue an update for this key
            ' instead of an insert. Without it, the MarkNew call in the constructor would lead
            ' Save to add a new row.
            item.IsNew = False

            ' Uses the same user-name source as Insert: the web request's user if there is one,
            ' otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Typed Columns"

        ''' <summary>
        ''' These shared accessors return the schema's column objects by position, matching the add
        ''' order in GetTableSchema. For example, 0 is the key, 9 is Uso9Ano and 12 is Uso9AnoComp.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DisciplinaOfertaColumn() As TableSchema.TableColumn
            Get
                ' Going through Schema builds the schema on first use, so these accessors never
                ' see an empty collection.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Uso7AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Uso8AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property Uso9AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Uso7AnoCompColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property Uso8AnoCompColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Uso9AnoCompColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names as shared strings. The properties pass them to
        ''' GetColumnValue and SetColumnValue, and callers of LoadByParam or queries can use them as
        ''' well.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance field or event. Every
            ''' other member here is Shared, so this field is what satisfies that rule.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' Holds the upper-case PK_ spelling used in the table, which differs from the member
            ''' name's Pk_.
            ''' </summary>
            Public Shared Pk_DisciplinaOferta As String = "PK_DisciplinaOferta"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            Public Shared Uso7Ano As String = "Uso7Ano"
            Public Shared Uso8Ano As String = "Uso8Ano"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Uso9Ano As String = "Uso9Ano"
            Public Shared Uso7AnoComp As String = "Uso7AnoComp"
            Public Shared Uso8AnoComp As String = "Uso8AnoComp"
            Public Shared Uso9AnoComp As String = "Uso9AnoComp"
        End Structure

#End Region
    End Class
End Namespace
