Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Data

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the M_ExameTransicaoAlunos table.
''' </summary>
<Serializable()> _
Public Class ExameTransicaoAluno
    Inherits ActiveRecord(Of ExameTransicaoAluno)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first in every constructor so the table schema exists before SetDefaults or
    ''' a load touches any column. MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        ' SetDefaults comes after the schema build because defaults are column values and need the
        ' columns to exist. MarkNew comes last so that nothing done by SetDefaults changes the
        ' new-record state.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Pass True to take the column defaults from ForceDefaults. Pass False to leave the defaults
    ''' out entirely, for example before copying every value in by hand.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' With True, ForceDefaults runs in place of SetDefaults. With False neither runs, so no
        ' defaults are applied.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' The parameterless, key and column/value constructors all reach SetDefaults through this
    ''' wrapper. The Boolean constructor is the only one that skips it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' keyID is typed Object and handed to LoadByKey unchanged. The key column of this table is
    ''' declared Int32, so an Integer is the value that matches it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Unlike the parameterless constructor, this one does not call MarkNew. The record state
        ' is left to LoadByKey.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' SetDefaults runs before LoadByParam, so any column that the load does not fill keeps its
    ''' default value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Loads by equality on a single column. columnName should be one of the names in the
        ' Columns structure.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' This is Shared, so the Schema property can build the table description before any instance
    ''' exists. All four constructors also call it. It only forwards to GetTableSchema, which does
    ''' the one-time work.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' The Column accessors and CreateQuery all read the schema through this property, so the lazy
    ''' build in the getter covers each of them.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' The schema is built on first use, so the Column accessors and CreateQuery work
            ' before any instance exists.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' This method builds the column list for M_ExameTransicaoAlunos, stores it in BaseSchema and
    ''' registers it with the provider under the table name. Adding a column means adding its block
    ''' here, a property, an accessor and a Columns entry, and keeping the index order.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Once IsSchemaInitialized is true, later calls skip this whole block, including the call
        ' made by every constructor.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("M_ExameTransicaoAlunos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The order of the Columns.Add calls below fixes the indexes read by the ...Column
            ' properties further down, from PK_ExameTransicaoAlunos at 0 to nLancada at 12.
            ' Inserting, removing or reordering a column here shifts every later index.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_ExameTransicaoAlunos As New TableSchema.TableColumn(schemaTable)
            colvarPk_ExameTransicaoAlunos.ColumnName = "PK_ExameTransicaoAlunos"
            colvarPk_ExameTransicaoAlunos.DataType = DbType.Int32
            ' MaxLength stays 0 for every fixed-size type in this table. Only the three AnsiString
            ' audit columns carry a length, 250.
            colvarPk_ExameTransicaoAlunos.MaxLength = 0
            ' The database assigns the key, which is why Insert never sets
            ' Pk_ExameTransicaoAlunos.
            colvarPk_ExameTransicaoAlunos.AutoIncrement = True
            ' The key is the only non-nullable column. That is why Pk_ExameTransicaoAlunos has no
            ' HasValue companion and is read as a plain Integer.
            colvarPk_ExameTransicaoAlunos.IsNullable = False
            colvarPk_ExameTransicaoAlunos.IsPrimaryKey = True
            ' Although four columns are named FK_, every column here is declared with IsForeignKey
            ' False, so this schema records no link to another table.
            colvarPk_ExameTransicaoAlunos.IsForeignKey = False
            colvarPk_ExameTransicaoAlunos.IsReadOnly = False

            schemaTable.Columns.Add(colvarPk_ExameTransicaoAlunos)

            Dim colvarFk_ExameTransicao As New TableSchema.TableColumn(schemaTable)
            colvarFk_ExameTransicao.ColumnName = "FK_ExameTransicao"
            colvarFk_ExameTransicao.DataType = DbType.Int32
            colvarFk_ExameTransicao.MaxLength = 0
            colvarFk_ExameTransicao.AutoIncrement = False
            colvarFk_ExameTransicao.IsNullable = True
            colvarFk_ExameTransicao.IsPrimaryKey = False
            colvarFk_ExameTransicao.IsForeignKey = False
            colvarFk_ExameTransicao.IsReadOnly = False

            schemaTable.Columns.Add(colvarFk_ExameTransicao)

            Dim colvarFk_Aluno As New TableSchema.TableColumn(schemaTable)
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False

            schemaTable.Columns.Add(colvarFk_Aluno)

            Dim colvarNota As New TableSchema.TableColumn(schemaTable)
            colvarNota.ColumnName = "Nota"
            ' Nota is declared Int32, so a grade is held only as a whole number, which matches the
            ' Integer type of the Nota property.
            colvarNota.DataType = DbType.Int32
            colvarNota.MaxLength = 0
            colvarNota.AutoIncrement = False
            colvarNota.IsNullable = True
            colvarNota.IsPrimaryKey = False
            colvarNota.IsForeignKey = False
            colvarNota.IsReadOnly = False

            schemaTable.Columns.Add(colvarNota)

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
            ' AnsiString maps to a non-Unicode string type, with 250 as the declared maximum
            ' length. ModifiedBy and DeletedBy are declared the same way.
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

            Dim colvarFk_LinhaMatricula As New TableSchema.TableColumn(schemaTable)
            colvarFk_LinhaMatricula.ColumnName = "FK_LinhaMatricula"
            colvarFk_LinhaMatricula.DataType = DbType.Int32
            colvarFk_LinhaMatricula.MaxLength = 0
            colvarFk_LinhaMatricula.AutoIncrement = False
            colvarFk_LinhaMatricula.IsNullable = True
            colvarFk_LinhaMatricula.IsPrimaryKey = False
            colvarFk_LinhaMatricula.IsForeignKey = False
            colvarFk_LinhaMatricula.IsReadOnly = False

            schemaTable.Columns.Add(colvarFk_LinhaMatricula)

            Dim colvarFk_Matricula As New TableSchema.TableColumn(schemaTable)
            colvarFk_Matricula.ColumnName = "FK_Matricula"
            colvarFk_Matricula.DataType = DbType.Int32
            colvarFk_Matricula.MaxLength = 0
            colvarFk_Matricula.AutoIncrement = False
            colvarFk_Matricula.IsNullable = True
            colvarFk_Matricula.IsPrimaryKey = False
            colvarFk_Matricula.IsForeignKey = False
            colvarFk_Matricula.IsReadOnly = False

            schemaTable.Columns.Add(colvarFk_Matricula)

            Dim colvarNLancada As New TableSchema.TableColumn(schemaTable)
            colvarNLancada.ColumnName = "nLancada"
            ' nLancada is a nullable Boolean, giving it three stored states: NULL, False and True.
            ' The NLancada property collapses two of them, NULL and False, into one.
            colvarNLancada.DataType = DbType.Boolean
            colvarNLancada.MaxLength = 0
            colvarNLancada.AutoIncrement = False
            colvarNLancada.IsNullable = True
            colvarNLancada.IsPrimaryKey = False
            colvarNLancada.IsForeignKey = False
            colvarNLancada.IsReadOnly = False

            schemaTable.Columns.Add(colvarNLancada)


            ' Schema checks BaseSchema, so once it is set here, Schema stops calling SetSQLProps.
            BaseSchema = schemaTable
            'add this schema to the provider
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ExameTransicaoAlunos", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Each call returns a new Query over this schema, so conditions added to one query never carry
    ''' into the next. The first call may trigger the schema build through Schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
    ''' <summary>
    ''' The property reads Integer directly rather than Nullable(Of Integer), because the key column
    ''' is declared non-nullable. Update sets this property to choose which row it overwrites.
    ''' </summary>
    <XmlAttribute("Pk_ExameTransicaoAlunos")> _
    Public Property Pk_ExameTransicaoAlunos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ExameTransicaoAlunos)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ExameTransicaoAlunos, value)
        End Set
    End Property

    <XmlAttribute("Fk_ExameTransicao")> _
    Public Property Fk_ExameTransicao() As Integer
        Get
            ' A NULL column reads as 0, so a missing value and a stored 0 look the same here. Use
            ' the matching HasValue property to tell them apart.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExameTransicao), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ExameTransicao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ExameTransicaoHasValue() As Boolean
        Get
            ' This reads the raw nullable value, so a stored 0 gives True and only NULL gives
            ' False.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExameTransicao) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True writes 0 only when the column is NULL and
            ' leaves an existing value alone, so 14 stays 14. The value read here serves only that
            ' NULL test.
            Dim ignoredValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExameTransicao)
            If Not value Then
                SetColumnValue(Columns.Fk_ExameTransicao, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.Fk_ExameTransicao, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' For example, a row with FK_Aluno NULL gives Fk_Aluno = 0 and Fk_AlunoHasValue =
            ' False, while a row holding 0 gives 0 and True.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' On a NULL FK_Aluno, setting True stores 0. Fk_Aluno still reads 0, but the next Save
            ' writes 0 rather than NULL.
            Dim ignoredValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.Fk_Aluno, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Nota")> _
    Public Property Nota() As Integer
        Get
            ' A NULL grade reads as 0, the same as a real grade of zero. Check NotaHasValue before
            ' treating 0 as an actual mark.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Nota), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Nota, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NotaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Nota) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' With Nota holding 15, setting True keeps 15. Setting False writes NULL, after which
            ' Nota reads 0 and NotaHasValue reads False.
            Dim ignoredValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Nota)
            If Not value Then
                SetColumnValue(Columns.Nota, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.Nota, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' NULL reads as 1 January 1900. CreatedOnHasValue = True on a NULL column stores that
            ' same date, so only the HasValue property can tell a missing date from a stored
            ' 1900-01-01.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            ' The setter writes the given date unchanged. Passing 1900-01-01 therefore stores a
            ' real date, and CreatedOnHasValue then reports it as present.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' This is the only test for a NULL CreatedOn, because the getter above never returns
            ' Nothing.
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim ignoredValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' A String can hold Nothing, so CreatedBy has no HasValue companion and no substitute
            ' default. The same holds for ModifiedBy and DeletedBy.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' ModifiedOn uses the same 1900-01-01 substitute as CreatedOn. A NULL on either side
            ' of a comparison between them therefore compares against that date.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' On a NULL ModifiedOn, setting True stores 1900-01-01. ModifiedOn reads the same
            ' before and after, but ModifiedOnHasValue changes from False to True.
            Dim ignoredValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' A NULL DeletedOn reads as 1900-01-01, so test DeletedOnHasValue, not the date
            ' itself, to learn whether a value is stored.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False here writes NULL even if a date was stored. Setting True never
            ' replaces a stored date.
            Dim ignoredValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            ' DeletedBy is independent of DeletedOn. Setting one does not touch the other, so they
            ' can disagree.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    <XmlAttribute("Fk_LinhaMatricula")> _
    Public Property Fk_LinhaMatricula() As Integer
        Get
            ' FK_LinhaMatricula follows the same NULL-as-0 reading as the other integer columns.
            ' Fk_LinhaMatriculaHasValue tells a missing link from a stored 0.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatricula), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_LinhaMatricula, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_LinhaMatriculaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatricula) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' With FK_LinhaMatricula holding 7, setting True leaves 7. Only a NULL column is
            ' changed, and it becomes 0.
            Dim ignoredValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatricula)
            If Not value Then
                SetColumnValue(Columns.Fk_LinhaMatricula, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.Fk_LinhaMatricula, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
            ' A NULL FK_Matricula and a stored 0 both read as 0 here. Fk_MatriculaHasValue is the
            ' way to separate them.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears FK_Matricula to NULL whatever it held. After that, Fk_Matricula
            ' reads 0 until a new value is set.
            Dim ignoredValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            If Not value Then
                SetColumnValue(Columns.Fk_Matricula, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.Fk_Matricula, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute name is NLancada, while the database column and Columns.NLancada are
    ''' nLancada. Only the database side needs the lower-case spelling.
    ''' </summary>
    <XmlAttribute("NLancada")> _
    Public Property NLancada() As Boolean
        Get
            ' NULL reads as False, the same as a stored False. NLancadaHasValue is the only way to
            ' tell them apart.
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.NLancada), False)
        End Get
        Set(ByVal value As Boolean)
            ' Any value assigned through this setter is non-NULL. The only way to store NULL is
            ' NLancadaHasValue = False.
            SetColumnValue(Columns.NLancada, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NLancadaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.NLancada) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' On a NULL nLancada, setting True stores False. NLancada keeps reading False, but the
            ' column is no longer NULL.
            Dim ignoredValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.NLancada)
            If Not value Then
                SetColumnValue(Columns.NLancada, Nothing)
            ElseIf value And ignoredValue Is Nothing Then
                SetColumnValue(Columns.NLancada, False)
            End If
        End Set
    End Property

#End Region


#Region "Inserts and Updates"

    ''' <summary>
    ''' The parameters are not nullable, so this method cannot leave any column NULL. An unknown
    ''' grade is stored as 0, and DeletedOn is stored as whatever DateTime is passed. The key is not
    ''' set because PK_ExameTransicaoAlunos is declared auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ExameTransicao As Integer, ByVal varFk_Aluno As Integer, ByVal varNota As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varFk_LinhaMatricula As Integer, ByVal varFk_Matricula As Integer, ByVal varNLancada As Boolean)
        ' The parameterless constructor runs SetDefaults and MarkNew, so the Save below inserts a
        ' new row.
        Dim item As New ExameTransicaoAluno()

        ' Each argument goes through its property setter. A caller passing 0 for varNota therefore
        ' stores 0, which NotaHasValue reports as present.
        item.Fk_ExameTransicao = varFk_ExameTransicao
        item.Fk_Aluno = varFk_Aluno
        item.Nota = varNota
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Fk_LinhaMatricula = varFk_LinhaMatricula
        item.Fk_Matricula = varFk_Matricula
        item.NLancada = varNLancada

        ' Outside a web request HttpContext.Current is Nothing. In that case the user name handed
        ' to Save comes from the thread principal.
        If HttpContext.Current IsNot Nothing Then
            ' Inside a web request, the name handed to Save is the request user's identity name.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The row is not loaded first. Every column is overwritten with the arguments, CreatedOn and
    ''' CreatedBy included, so a caller that wants to keep them must pass the stored values back in.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ExameTransicaoAlunos As Integer, ByVal varFk_ExameTransicao As Integer, ByVal varFk_Aluno As Integer, ByVal varNota As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varFk_LinhaMatricula As Integer, ByVal varFk_Matricula As Integer, ByVal varNLancada As Boolean)
        ' The record is built from scratch and never read from the database. Only the key set next
        ' ties it to an existing row.
        Dim item As New ExameTransicaoAluno()

        ' The key is set first from varPk_ExameTransicaoAlunos. That value decides which row the
        ' Save below overwrites.
        item.Pk_ExameTransicaoAlunos = varPk_ExameTransicaoAlunos
        item.Fk_ExameTransicao = varFk_ExameTransicao
        item.Fk_Aluno = varFk_Aluno
        item.Nota = varNota
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Fk_LinhaMatricula = varFk_LinhaMatricula
        item.Fk_Matricula = varFk_Matricula
        item.NLancada = varNLancada
        ' New calls MarkNew, so without this line Save would insert a second row instead of
        ' updating the row whose key was set above.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            ' The user name for Save is chosen the same way as in Insert: the request user when
            ' HttpContext.Current exists, otherwise the thread principal.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_ExameTransicaoAlunosColumn() As TableSchema.TableColumn
        Get
            ' Index 0 holds only because PK_ExameTransicaoAlunos is the first column added in
            ' GetTableSchema. Each accessor in this region depends on that order.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_ExameTransicao, the second Columns.Add call in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_ExameTransicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3 is Nota, the fourth column added. It sits after the key and the two FK_ columns.
    ''' </summary>
    Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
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
            ' Index 5 is CreatedBy, the first of the three AnsiString columns.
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is DeletedOn. Inserting a new column before it in GetTableSchema would make
            ' this return DeletedBy's neighbour instead.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_LinhaMatriculaColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is FK_LinhaMatricula, which was added after the six audit columns, not next
            ' to the other FK_ columns.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property NLancadaColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is nLancada, the last of the thirteen columns added.
            Return Schema.Columns(12)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These shared strings are the names passed to GetColumnValue and SetColumnValue by every
    ''' property above, and they are usable with LoadByParam. Each one must equal a ColumnName from
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A VB Structure must declare at least one instance member. The shared names are read as
        ''' Columns.Name without creating an instance.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The property is spelled Pk_ while the column is PK_. The string keeps the database
        ''' spelling.
        ''' </summary>
        Public Shared Pk_ExameTransicaoAlunos As String = "PK_ExameTransicaoAlunos"
        Public Shared Fk_ExameTransicao As String = "FK_ExameTransicao"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Nota As String = "Nota"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        ''' <summary>
        ''' The database spelling is FK_LinhaMatricula, with FK_ in upper case, as in the ColumnName
        ''' set in GetTableSchema.
        ''' </summary>
        Public Shared Fk_LinhaMatricula As String = "FK_LinhaMatricula"
        Public Shared Fk_Matricula As String = "FK_Matricula"
        ''' <summary>
        ''' The database column is lower-case nLancada while the property is NLancada. Every string
        ''' in this structure must match the ColumnName given in GetTableSchema, case included.
        ''' </summary>
        Public Shared NLancada As String = "nLancada"
    End Structure

#End Region

End Class
End Namespace
