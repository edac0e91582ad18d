' Maps one row of the dbo ArmazenamentoDadosAvaliacoesGraficos table, reached through the
' SubSonicProviderImagens provider, onto a SubSonic active record. Each constructor first makes
' sure a shared table schema exists. GetTableSchema builds it once and caches it in BaseSchema and
' in the provider. The constructor then starts a new record or loads one by key or by a chosen
' column. Typed properties read and write values by the database names kept in the Columns
' structure, and nullable columns get a HasValue companion because their getters turn NULL into 0,
' False or 1 January 1900. Shared Insert and Update fill a fresh instance from a flat argument
' list and save it under the current user's name, while the typed column accessors pick schema
' columns by position.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Caching

Namespace LorroTix.DALIMAGENS

    ''' <summary>
    ''' Active record for the ArmazenamentoDadosAvaliacoesGraficos table.
    ''' </summary>
    <Serializable()> _
    Public Class ArmazenamentoDadosAvaliacoesGrafico
        Inherits ActiveRecord(Of ArmazenamentoDadosAvaliacoesGrafico)

#Region " .ctors and Default Settings "

        ''' <summary>
        ''' Starts a brand-new row. The schema is ensured first so later column access has the table
        ''' layout, SetDefaults then applies the in-class defaults, and MarkNew flags the instance
        ''' as new.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults, and it calls
        ''' ForceDefaults only when useDatabaseDefaults is True. So New(False) yields a new record
        ''' with no defaults applied by this class.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the parameterless and both loading constructors so they apply defaults the
        ''' same way; the boolean constructor is the only one that bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value. Defaults are applied before LoadByKey runs,
        ''' and this constructor does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads through LoadByParam by matching columnName against columnValue. The strings in
        ''' Columns hold the database spelling, for example "FK_Escola" rather than the property
        ''' name Fk_Escola.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Used by every constructor and by the Schema property to make sure the table definition
        ''' is built before any column is read; being Shared, the work is tied to the type, not to
        ''' each instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Lazy accessor for the cached table definition. The first caller to find BaseSchema empty
        ''' triggers the build, and later callers get the same object, including CreateQuery and
        ''' every typed column accessor below.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Covers callers that reach the schema through a Shared member before any instance
                ' has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Describes the table column by column and publishes the result both in BaseSchema and in
        ''' the provider's schema list. Each column repeats the same nine settings; only the name,
        ''' DbType, MaxLength and the key flags vary.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Guard so that repeated construction reuses the schema built on the first call
            ' instead of building it again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("ArmazenamentoDadosAvaliacoesGraficos", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
                ' The collection starts empty and columns are appended in a fixed order. That
                ' order defines the positions the typed column accessors rely on, from 0 for the
                ' key to 21 for ModifiedBy.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                ' Index 0: the integer identity key. It is the only column marked as primary key
                ' and auto-increment and the only one that is not nullable, and Update relies on
                ' it to pick the row to overwrite.
                Dim colvarPk_ArmazenamentoDadosAvaliacoesGraficos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.ColumnName = "PK_ArmazenamentoDadosAvaliacoesGraficos"
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.DataType = DbType.Int32
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.MaxLength = 0
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.AutoIncrement = True
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.IsNullable = False
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.IsPrimaryKey = True
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.IsForeignKey = False
                colvarPk_ArmazenamentoDadosAvaliacoesGraficos.IsReadOnly = False
                schema.Columns.Add(colvarPk_ArmazenamentoDadosAvaliacoesGraficos)

                ' Index 1. This column and the other integer columns whose names start with FK_ or
                ' PK_Turma are declared with IsForeignKey False, so the schema itself records no
                ' relation to other tables.
                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schema.Columns.Add(colvarFk_Escola)

                ' Index 2. Like every column after the key, it is nullable, which is why each
                ' integer, boolean and date property below has a HasValue companion.
                Dim colvarFk_Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Ano.ColumnName = "FK_Ano"
                colvarFk_Ano.DataType = DbType.Int32
                colvarFk_Ano.MaxLength = 0
                colvarFk_Ano.AutoIncrement = False
                colvarFk_Ano.IsNullable = True
                colvarFk_Ano.IsPrimaryKey = False
                colvarFk_Ano.IsForeignKey = False
                colvarFk_Ano.IsReadOnly = False
                schema.Columns.Add(colvarFk_Ano)

                ' Index 3, a nullable integer exposed as AnoLectivo, whose getter reports NULL as
                ' 0.
                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

                ' Index 4, ANSI text of up to 255 characters; the other text columns are limited
                ' to 50.
                Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                colvarDesignacao.DataType = DbType.AnsiString
                colvarDesignacao.MaxLength = 255
                colvarDesignacao.AutoIncrement = False
                colvarDesignacao.IsNullable = True
                colvarDesignacao.IsPrimaryKey = False
                colvarDesignacao.IsForeignKey = False
                colvarDesignacao.IsReadOnly = False
                schema.Columns.Add(colvarDesignacao)

                ' Indexes 5 to 8 follow the same nullable integer pattern, and their order here
                ' must match Fk_ProfessorColumn through Fk_MatriculaColumn.
                Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Professor.ColumnName = "FK_Professor"
                colvarFk_Professor.DataType = DbType.Int32
                colvarFk_Professor.MaxLength = 0
                colvarFk_Professor.AutoIncrement = False
                colvarFk_Professor.IsNullable = True
                colvarFk_Professor.IsPrimaryKey = False
                colvarFk_Professor.IsForeignKey = False
                colvarFk_Professor.IsReadOnly = False
                schema.Columns.Add(colvarFk_Professor)

                Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Disciplina.ColumnName = "FK_Disciplina"
                colvarFk_Disciplina.DataType = DbType.Int32
                colvarFk_Disciplina.MaxLength = 0
                colvarFk_Disciplina.AutoIncrement = False
                colvarFk_Disciplina.IsNullable = True
                colvarFk_Disciplina.IsPrimaryKey = False
                colvarFk_Disciplina.IsForeignKey = False
                colvarFk_Disciplina.IsReadOnly = False
                schema.Columns.Add(colvarFk_Disciplina)

                ' Index 7. Despite the PK_ prefix in its name, this column is neither primary key
                ' nor auto-increment, and it may hold NULL.
                Dim colvarPk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_Turma.ColumnName = "PK_Turma"
                colvarPk_Turma.DataType = DbType.Int32
                colvarPk_Turma.MaxLength = 0
                colvarPk_Turma.AutoIncrement = False
                colvarPk_Turma.IsNullable = True
                colvarPk_Turma.IsPrimaryKey = False
                colvarPk_Turma.IsForeignKey = False
                colvarPk_Turma.IsReadOnly = False
                schema.Columns.Add(colvarPk_Turma)

                Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Matricula.ColumnName = "FK_Matricula"
                colvarFk_Matricula.DataType = DbType.Int32
                colvarFk_Matricula.MaxLength = 0
                colvarFk_Matricula.AutoIncrement = False
                colvarFk_Matricula.IsNullable = True
                colvarFk_Matricula.IsPrimaryKey = False
                colvarFk_Matricula.IsForeignKey = False
                colvarFk_Matricula.IsReadOnly = False
                schema.Columns.Add(colvarFk_Matricula)

                ' Indexes 9 and 10 are nullable booleans. Their properties return False for NULL,
                ' so an unset value and a stored False look the same unless the HasValue property
                ' is checked.
                Dim colvarTemInternet As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTemInternet.ColumnName = "TemInternet"
                colvarTemInternet.DataType = DbType.Boolean
                colvarTemInternet.MaxLength = 0
                colvarTemInternet.AutoIncrement = False
                colvarTemInternet.IsNullable = True
                colvarTemInternet.IsPrimaryKey = False
                colvarTemInternet.IsForeignKey = False
                colvarTemInternet.IsReadOnly = False
                schema.Columns.Add(colvarTemInternet)

                Dim colvarTemComputador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTemComputador.ColumnName = "TemComputador"
                colvarTemComputador.DataType = DbType.Boolean
                colvarTemComputador.MaxLength = 0
                colvarTemComputador.AutoIncrement = False
                colvarTemComputador.IsNullable = True
                colvarTemComputador.IsPrimaryKey = False
                colvarTemComputador.IsForeignKey = False
                colvarTemComputador.IsReadOnly = False
                schema.Columns.Add(colvarTemComputador)

                ' Indexes 11 to 13 hold Nota1P, Nota2P and Nota3P as ANSI text of at most 50
                ' characters, not as numbers, and nothing in this class parses them.
                Dim colvarNota1P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota1P.ColumnName = "Nota1P"
                colvarNota1P.DataType = DbType.AnsiString
                colvarNota1P.MaxLength = 50
                colvarNota1P.AutoIncrement = False
                colvarNota1P.IsNullable = True
                colvarNota1P.IsPrimaryKey = False
                colvarNota1P.IsForeignKey = False
                colvarNota1P.IsReadOnly = False
                schema.Columns.Add(colvarNota1P)

                Dim colvarNota2P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota2P.ColumnName = "Nota2P"
                colvarNota2P.DataType = DbType.AnsiString
                colvarNota2P.MaxLength = 50
                colvarNota2P.AutoIncrement = False
                colvarNota2P.IsNullable = True
                colvarNota2P.IsPrimaryKey = False
                colvarNota2P.IsForeignKey = False
                colvarNota2P.IsReadOnly = False
                schema.Columns.Add(colvarNota2P)

                Dim colvarNota3P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota3P.ColumnName = "Nota3P"
                colvarNota3P.DataType = DbType.AnsiString
                colvarNota3P.MaxLength = 50
                colvarNota3P.AutoIncrement = False
                colvarNota3P.IsNullable = True
                colvarNota3P.IsPrimaryKey = False
                colvarNota3P.IsForeignKey = False
                colvarNota3P.IsReadOnly = False
                schema.Columns.Add(colvarNota3P)

                ' Indexes 14 to 16 are nullable booleans stored independently of the text columns
                ' at 11 to 13, so callers must set each Positiva flag themselves.
                Dim colvarNota1PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota1PPositiva.ColumnName = "Nota1PPositiva"
                colvarNota1PPositiva.DataType = DbType.Boolean
                colvarNota1PPositiva.MaxLength = 0
                colvarNota1PPositiva.AutoIncrement = False
                colvarNota1PPositiva.IsNullable = True
                colvarNota1PPositiva.IsPrimaryKey = False
                colvarNota1PPositiva.IsForeignKey = False
                colvarNota1PPositiva.IsReadOnly = False
                schema.Columns.Add(colvarNota1PPositiva)

                Dim colvarNota2PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota2PPositiva.ColumnName = "Nota2PPositiva"
                colvarNota2PPositiva.DataType = DbType.Boolean
                colvarNota2PPositiva.MaxLength = 0
                colvarNota2PPositiva.AutoIncrement = False
                colvarNota2PPositiva.IsNullable = True
                colvarNota2PPositiva.IsPrimaryKey = False
                colvarNota2PPositiva.IsForeignKey = False
                colvarNota2PPositiva.IsReadOnly = False
                schema.Columns.Add(colvarNota2PPositiva)

                Dim colvarNota3PPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota3PPositiva.ColumnName = "Nota3PPositiva"
                colvarNota3PPositiva.DataType = DbType.Boolean
                colvarNota3PPositiva.MaxLength = 0
                colvarNota3PPositiva.AutoIncrement = False
                colvarNota3PPositiva.IsNullable = True
                colvarNota3PPositiva.IsPrimaryKey = False
                colvarNota3PPositiva.IsForeignKey = False
                colvarNota3PPositiva.IsReadOnly = False
                schema.Columns.Add(colvarNota3PPositiva)

                ' Index 17, a nullable integer.
                Dim colvarFk_TipoAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_TipoAvaliacao.ColumnName = "FK_TipoAvaliacao"
                colvarFk_TipoAvaliacao.DataType = DbType.Int32
                colvarFk_TipoAvaliacao.MaxLength = 0
                colvarFk_TipoAvaliacao.AutoIncrement = False
                colvarFk_TipoAvaliacao.IsNullable = True
                colvarFk_TipoAvaliacao.IsPrimaryKey = False
                colvarFk_TipoAvaliacao.IsForeignKey = False
                colvarFk_TipoAvaliacao.IsReadOnly = False
                schema.Columns.Add(colvarFk_TipoAvaliacao)

                ' Indexes 18 to 21 hold two nullable dates and two ANSI names of up to 50
                ' characters. Insert and Update write them from their arguments like any other
                ' column.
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' Assigned only after all 22 columns have been added, so BaseSchema receives the
                ' complete column list from this method.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderImagens").AddSchema("ArmazenamentoDadosAvaliacoesGraficos", schema)
            End If

        End Sub

#End Region

#Region " Query Accessor "

        ''' <summary>
        ''' Returns a SubSonic Query bound to this table, building the schema first when needed
        ''' through the Schema property.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Props "

        ''' <summary>
        ''' Primary key, read as a plain Integer with no NULL handling because the column is not
        ''' nullable. Setting it on a fresh instance is how Update targets an existing row.
        ''' </summary>
        <XmlAttribute("Pk_ArmazenamentoDadosAvaliacoesGraficos")> _
        Public Property Pk_ArmazenamentoDadosAvaliacoesGraficos() As Integer
            Get
                ' Uses the database name from Columns, so renaming the property does not affect
                ' which column is read.
                Return GetColumnValue(Of Integer)(Columns.Pk_ArmazenamentoDadosAvaliacoesGraficos)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ArmazenamentoDadosAvaliacoesGraficos, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer pattern, repeated for every integer column below. The getter maps NULL
        ''' to 0, so 0 is ambiguous, and callers who need to tell them apart must read
        ''' Fk_EscolaHasValue.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' Read as Nullable(Of Integer) rather than Integer so a database NULL arrives as
                ' an empty value that the next line can test.
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores a real number; the column can be cleared to NULL only
                ' through Fk_EscolaHasValue.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        ''' <summary>
        ''' Excluded from XML serialization, so a serialized record carries only Fk_Escola, which
        ''' shows 0 for a NULL column, and the NULL is lost in the XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Captured before any change: True when the column currently holds NULL.
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola).HasValue)
                ' Setting False clears the column to NULL. Setting True writes 0 only when the
                ' column was NULL; if it already held 42, it stays 42, so True never overwrites a
                ' stored value.
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Ano")> _
        Public Property Fk_Ano() As Integer
            Get
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Ano)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Ano, value)
            End Set
        End Property
        ''' <summary>
        ''' Reading False here is the only way to know that a 0 from Fk_Ano came from NULL rather
        ''' than from a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AnoHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Ano).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Ano).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Fk_Ano, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Fk_Ano, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Writing 0 through this setter stores 0, not NULL, yet it reads back exactly like a NULL
        ''' year would; AnoLectivoHasValue separates the two cases.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo).HasValue)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text columns have no HasValue companion and no default substitution. The getter passes
        ''' the stored value through as is, and no length check against the 255-character schema
        ''' limit is made here.
        ''' </summary>
        <XmlAttribute("Designacao")> _
        Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property

        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor() As Integer
            Get
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ProfessorHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Fk_Professor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Property for the PK_Turma column. It is an ordinary nullable integer property, and its
        ''' HasValue companion below works like the others.
        ''' </summary>
        <XmlAttribute("Pk_Turma")> _
        Public Property Pk_Turma() As Integer
            Get
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Pk_Turma)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Turma, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Pk_TurmaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Pk_Turma).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Pk_Turma).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Pk_Turma, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Pk_Turma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Matricula")> _
        Public Property Fk_Matricula() As Integer
            Get
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Matricula, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_MatriculaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Fk_Matricula, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Fk_Matricula, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable boolean pattern: NULL reads as False, and TemInternetHasValue is the only way
        ''' to tell an unset value from a stored False.
        ''' </summary>
        <XmlAttribute("TemInternet")> _
        Public Property TemInternet() As Boolean
            Get
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemInternet)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.TemInternet, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TemInternetHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemInternet).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' When True is set on a NULL column, the value written is False, the boolean
                ' counterpart of the 0 written for integer columns.
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemInternet).HasValue)
                If Not value Then
                    SetColumnValue(Columns.TemInternet, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.TemInternet, False)
                End If
            End Set
        End Property

        <XmlAttribute("TemComputador")> _
        Public Property TemComputador() As Boolean
            Get
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemComputador)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.TemComputador, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TemComputadorHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemComputador).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TemComputador).HasValue)
                If Not value Then
                    SetColumnValue(Columns.TemComputador, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.TemComputador, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nota1P, Nota2P and Nota3P are plain text pass-throughs like Designacao, with a
        ''' 50-character column limit in the schema.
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

        <XmlAttribute("Nota2P")> _
        Public Property Nota2P() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota2P)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota2P, value)
            End Set
        End Property

        <XmlAttribute("Nota3P")> _
        Public Property Nota3P() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota3P)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota3P, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting Nota1P does not change this flag. This getter reports NULL as False, the same as
        ''' a stored False.
        ''' </summary>
        <XmlAttribute("Nota1PPositiva")> _
        Public Property Nota1PPositiva() As Boolean
            Get
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Nota1PPositiva, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Nota1PPositivaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota1PPositiva).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Nota1PPositiva, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Nota1PPositiva, False)
                End If
            End Set
        End Property

        <XmlAttribute("Nota2PPositiva")> _
        Public Property Nota2PPositiva() As Boolean
            Get
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Nota2PPositiva, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Nota2PPositivaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota2PPositiva).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Nota2PPositiva, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Nota2PPositiva, False)
                End If
            End Set
        End Property

        <XmlAttribute("Nota3PPositiva")> _
        Public Property Nota3PPositiva() As Boolean
            Get
                Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Nota3PPositiva, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Nota3PPositivaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Nota3PPositiva).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Nota3PPositiva, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Nota3PPositiva, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer at schema index 17, with the usual NULL-to-0 getter and a HasValue
        ''' companion.
        ''' </summary>
        <XmlAttribute("Fk_TipoAvaliacao")> _
        Public Property Fk_TipoAvaliacao() As Integer
            Get
                Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoAvaliacao, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_TipoAvaliacaoHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoAvaliacao).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoAvaliacao).HasValue)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoAvaliacao, Nothing)
                ElseIf value And canNull Then
                    SetColumnValue(Columns.Fk_TipoAvaliacao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date pattern: a NULL CreatedOn reads as 1 January 1900. That date therefore doubles as
        ''' the empty marker and cannot be told apart from a stored 1900-01-01 without
        ''' CreatedOnHasValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not c.HasValue Then
                    ' The marker date is built on each read. The HasValue setter below writes the
                    ' same literal, so changing one without the other would make the getter and
                    ' setter disagree.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And canNull Then
                    ' Setting CreatedOnHasValue to True on a NULL column writes 1 January 1900.
                    ' CreatedOn reads the same before and after, while CreatedOnHasValue changes
                    ' from False to True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Insert and Update assign this column and ModifiedBy from their own arguments before
        ''' calling Save.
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
        ''' Read and written like CreatedOn, with the same 1900 empty marker; Update overwrites it
        ''' with whatever varModifiedOn holds.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not c.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim canNull As Boolean = Not (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And canNull Then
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

#End Region

#Region " ObjectDataSource support "


        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varFk_Ano As Integer, ByVal varAnoLectivo As Integer, ByVal varDesignacao As String, ByVal varFk_Professor As Integer, ByVal varFk_Disciplina As Integer, ByVal varPk_Turma As Integer, ByVal varFk_Matricula As Integer, ByVal varTemInternet As Boolean, ByVal varTemComputador As Boolean, ByVal varNota1P As String, ByVal varNota2P As String, ByVal varNota3P As String, ByVal varNota1PPositiva As Boolean, ByVal varNota2PPositiva As Boolean, ByVal varNota3PPositiva As Boolean, ByVal varFk_TipoAvaliacao As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Built through the parameterless constructor, so the instance is marked new and
            ' defaults are applied before the arguments overwrite them.
            Dim item As New ArmazenamentoDadosAvaliacoesGrafico()

            ' Every nullable column is assigned through its value setter, so Insert cannot store
            ' NULL. Passing 0 for varFk_Escola stores 0, and a varCreatedOn left at its default
            ' stores 1 January of year 1, not NULL and not 1900.
            item.Fk_Escola = varFk_Escola

            item.Fk_Ano = varFk_Ano

            item.AnoLectivo = varAnoLectivo

            ' Strings go through unchanged; passing Nothing for a text argument leaves that
            ' column's value as Nothing rather than substituting a default.
            item.Designacao = varDesignacao

            item.Fk_Professor = varFk_Professor

            item.Fk_Disciplina = varFk_Disciplina

            item.Pk_Turma = varPk_Turma

            item.Fk_Matricula = varFk_Matricula

            item.TemInternet = varTemInternet

            item.TemComputador = varTemComputador

            item.Nota1P = varNota1P

            item.Nota2P = varNota2P

            item.Nota3P = varNota3P

            item.Nota1PPositiva = varNota1PPositiva

            item.Nota2PPositiva = varNota2PPositiva

            item.Nota3PPositiva = varNota3PPositiva

            item.Fk_TipoAvaliacao = varFk_TipoAvaliacao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The name passed to Save comes from the web request's user when code runs inside an
            ' ASP.NET request. Otherwise it comes from the current thread's principal, for example
            ' in a background job.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ArmazenamentoDadosAvaliacoesGraficos As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Ano As Integer, ByVal varAnoLectivo As Integer, ByVal varDesignacao As String, ByVal varFk_Professor As Integer, ByVal varFk_Disciplina As Integer, ByVal varPk_Turma As Integer, ByVal varFk_Matricula As Integer, ByVal varTemInternet As Boolean, ByVal varTemComputador As Boolean, ByVal varNota1P As String, ByVal varNota2P As String, ByVal varNota3P As String, ByVal varNota1PPositiva As Boolean, ByVal varNota2PPositiva As Boolean, ByVal varNota3PPositiva As Boolean, ByVal varFk_TipoAvaliacao As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Starts from a new, empty instance instead of loading the row first. Every column is
            ' therefore overwritten with the supplied arguments, including CreatedOn and
            ' CreatedBy, which callers must pass back with their original values if they are to be
            ' kept.
            Dim item As New ArmazenamentoDadosAvaliacoesGrafico()

            ' Only this key ties the instance to the stored row; it is set like any other column.
            item.Pk_ArmazenamentoDadosAvaliacoesGraficos = varPk_ArmazenamentoDadosAvaliacoesGraficos

            item.Fk_Escola = varFk_Escola

            item.Fk_Ano = varFk_Ano

            item.AnoLectivo = varAnoLectivo

            item.Designacao = varDesignacao

            item.Fk_Professor = varFk_Professor

            item.Fk_Disciplina = varFk_Disciplina

            item.Pk_Turma = varPk_Turma

            item.Fk_Matricula = varFk_Matricula

            item.TemInternet = varTemInternet

            item.TemComputador = varTemComputador

            item.Nota1P = varNota1P

            item.Nota2P = varNota2P

            item.Nota3P = varNota3P

            item.Nota1PPositiva = varNota1PPositiva

            item.Nota2PPositiva = varNota2PPositiva

            item.Nota3PPositiva = varNota3PPositiva

            item.Fk_TipoAvaliacao = varFk_TipoAvaliacao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The parameterless constructor marked the instance new. Clearing IsNew makes Save
            ' treat it as an existing row, identified by the key set above, instead of inserting a
            ' copy.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Typed Columns "

        ''' <summary>
        ''' Typed column accessors return schema entries by position, not by name. Index 0 here must
        ''' remain the key column added first in GetTableSchema, and so on up to index 21.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ArmazenamentoDadosAvaliacoesGraficosColumn() As TableSchema.TableColumn
            Get
                ' Goes through Schema, so these accessors build the schema even when called before
                ' any instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Pk_TurmaColumn() As TableSchema.TableColumn
            Get
                ' Position 7 is the PK_Turma column, which sits between FK_Disciplina and
                ' FK_Matricula in GetTableSchema.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property TemInternetColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property TemComputadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property Nota1PColumn() As TableSchema.TableColumn
            Get
                ' Index 11. Inserting a column anywhere before Nota1P in GetTableSchema would
                ' shift this accessor, and every later one, onto the wrong column.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Nota2PColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property Nota3PColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Nota1PPositivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property Nota2PPositivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property Nota3PPositivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoAvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 21 is the last column added, so the schema holds 22 columns in total.
                Return Schema.Columns(21)
            End Get
        End Property


#End Region

#Region " Columns Struct "

        ''' <summary>
        ''' Database column names as strings, used as keys by every GetColumnValue and
        ''' SetColumnValue call above. They keep the database's FK_ and PK_ capitals, which differ
        ''' from the property spellings.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            ''' <summary>
            ''' Must match the ColumnName given for the key in GetTableSchema, since the
            ''' Pk_ArmazenamentoDadosAvaliacoesGraficos property reads and writes through this
            ''' string.
            ''' </summary>
            Public Shared Pk_ArmazenamentoDadosAvaliacoesGraficos As String = "PK_ArmazenamentoDadosAvaliacoesGraficos"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Fk_Ano As String = "FK_Ano"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared Designacao As String = "Designacao"
            Public Shared Fk_Professor As String = "FK_Professor"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            ''' <summary>
            ''' Refers to the PK_Turma column at schema index 7, an ordinary nullable integer
            ''' despite its prefix.
            ''' </summary>
            Public Shared Pk_Turma As String = "PK_Turma"
            Public Shared Fk_Matricula As String = "FK_Matricula"
            Public Shared TemInternet As String = "TemInternet"
            Public Shared TemComputador As String = "TemComputador"
            Public Shared Nota1P As String = "Nota1P"
            Public Shared Nota2P As String = "Nota2P"
            Public Shared Nota3P As String = "Nota3P"
            Public Shared Nota1PPositiva As String = "Nota1PPositiva"
            Public Shared Nota2PPositiva As String = "Nota2PPositiva"
            Public Shared Nota3PPositiva As String = "Nota3PPositiva"
            Public Shared Fk_TipoAvaliacao As String = "FK_TipoAvaliacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace
