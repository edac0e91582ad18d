Option Infer On
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
''' <summary>
''' ActiveRecord class which wraps the D_HabilitacaoPrimario table.
''' </summary>
<Serializable()> Public Class HabilitacaoPrimario
    Inherits ActiveRecord(Of HabilitacaoPrimario)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' This constructor gives a record ready for insertion. Defaults are applied and the item is
    ''' marked new, so Save inserts.
    ''' </summary>
    Public Sub New()
        ' This must run first, because setting defaults and loading both work from the table
        ' schema, which is built here on first use.
        SetSQLProps()
        ' InitSetDefaults calls SetDefaults. The Boolean constructor calls ForceDefaults instead,
        ' so the two constructors reach column defaults through different base methods.
        InitSetDefaults()
        ' MarkNew comes after the defaults, so the record is flagged for insert whatever the
        ' defaults wrote. Insert depends on this flag: its single Save call must create a row
        ' rather than look for an existing one.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Defaults are applied only when useDatabaseDefaults is True, through ForceDefaults. With
    ''' False neither SetDefaults nor ForceDefaults runs, so the columns start unset.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' As in the parameterless constructor, the table definition has to exist before
        ' ForceDefaults or MarkNew touch any column. That is why this call comes first.
        SetSQLProps()
        ' When the argument is False, no default method runs at all. Every column then stays as
        ' the base class leaves an unset value until a property setter writes it.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' The record is marked new whether or not defaults were applied. A later Save on it
        ' inserts, and the database still assigns the key.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Three constructors call this wrapper: the parameterless one, the key loader and the column
    ''' loader. They share one call site for SetDefaults, while the Boolean constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. The record is not marked new here, so its
    ''' state comes from the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' The schema must be ready before LoadByKey can map the row's columns onto this record.
        SetSQLProps()
        ' Defaults are set first and the load runs afterwards, so any value read from the row is
        ' written after the defaults and replaces them.
        InitSetDefaults()
        ' keyID is matched against the single primary key column, PK_HabilitacaoPrimario, which is
        ' declared Int32. An Integer such as 42 is therefore the argument that fits the column
        ' type.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column. columnName must be a database column name such as those held in
    ''' Columns; for example Columns.Fk_Aluno gives "FK_Aluno".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' The schema is built before the lookup so that columnName can be resolved against the
        ' columns added in GetTableSchema.
        SetSQLProps()
        InitSetDefaults()
        ' columnName is passed through unchecked here. Only a string equal to one of the
        ' ColumnName values, such as "FK_Aluno" rather than "Fk_Aluno", names a real column.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Only makes sure the shared schema exists. After the first call it does nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' This is Shared, so Schema and every constructor can reach it without an instance. All of
        ' them go through this one method to the build-once logic in GetTableSchema.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' This returns the one table definition shared by every instance and by the static helpers.
    ''' The typed column accessors and CreateQuery both read through it.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Static callers such as CreateQuery and the typed column accessors need this, since
            ' they can run before any instance has been constructed.
            If BaseSchema Is Nothing Then
                ' After the first build BaseSchema is set, so later reads of Schema cost only this
                ' Nothing test and skip the call.
                SetSQLProps()
            End If
            ' BaseSchema holds the Table object that GetTableSchema assigned, so every caller
            ' receives that same object.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' This builds 23 columns in a fixed order: the key, CodInterno, FK_Aluno, Curso, six Conclusao
    ''' dates, six Transita integers, Media and six audit columns. Each column is created,
    ''' configured and added before the next one.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The schema is built once per type, and later calls return at once. The provider name
        ' used below must match a configured SubSonic provider, and the same name is used when the
        ' schema is registered.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("D_HabilitacaoPrimario", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' The order of columns in this collection is the index order that the typed column
            ' accessors rely on.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' The table is placed in the dbo schema. Together with the table name given above,
            ' this identifies D_HabilitacaoPrimario in the database.
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkHabilitacaoPrimario As New TableSchema.TableColumn(schemaTable)
            ' The database spells this column PK_HabilitacaoPrimario, while the property and XML
            ' attribute use Pk_HabilitacaoPrimario. Queries must use the spelling held in Columns.
            colvarPkHabilitacaoPrimario.ColumnName = "PK_HabilitacaoPrimario"
            colvarPkHabilitacaoPrimario.DataType = DbType.Int32
            ' MaxLength 0 is used for every fixed-size column in this definition: Int32, DateTime
            ' and Double. Only the four AnsiString columns carry a nonzero limit, 500 for Curso
            ' and 250 for each audit name.
            colvarPkHabilitacaoPrimario.MaxLength = 0
            ' The database assigns the key, which is why Insert never sets Pk_HabilitacaoPrimario.
            colvarPkHabilitacaoPrimario.AutoIncrement = True
            ' The key is the only non-nullable column. Every column added after it is nullable,
            ' which is why each non-string property below has a HasValue companion.
            colvarPkHabilitacaoPrimario.IsNullable = False
            ' Only this one column is marked as primary key, so the key is a single integer and
            ' LoadByKey takes one value.
            colvarPkHabilitacaoPrimario.IsPrimaryKey = True
            colvarPkHabilitacaoPrimario.IsForeignKey = False
            colvarPkHabilitacaoPrimario.IsReadOnly = False

            ' Added first, so it sits at index 0, the position Pk_HabilitacaoPrimarioColumn reads.
            schemaTable.Columns.Add(colvarPkHabilitacaoPrimario)

            Dim colvarCodInterno As New TableSchema.TableColumn(schemaTable)
            colvarCodInterno.ColumnName = "CodInterno"
            colvarCodInterno.DataType = DbType.Int32
            colvarCodInterno.MaxLength = 0
            colvarCodInterno.AutoIncrement = False
            ' CodInterno is nullable, so a row can hold NULL here. Its property reads that NULL as
            ' 0.
            colvarCodInterno.IsNullable = True
            colvarCodInterno.IsPrimaryKey = False
            colvarCodInterno.IsForeignKey = False
            colvarCodInterno.IsReadOnly = False

            ' Added second, at index 1, which CodInternoColumn reads.
            schemaTable.Columns.Add(colvarCodInterno)

            Dim colvarFk_Aluno As New TableSchema.TableColumn(schemaTable)
            ' The database spells this column FK_Aluno, while the property and XML attribute use
            ' Fk_Aluno. The schema declares it as a plain nullable integer with no foreign key.
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False

            ' Added third, at index 2, which Fk_AlunoColumn reads.
            schemaTable.Columns.Add(colvarFk_Aluno)

            Dim colvarCurso As New TableSchema.TableColumn(schemaTable)
            colvarCurso.ColumnName = "Curso"
            ' AnsiString maps to a non-Unicode string type, so characters outside the database
            ' code page may not round-trip. Curso is declared with a limit of 500.
            colvarCurso.DataType = DbType.AnsiString
            colvarCurso.MaxLength = 500
            colvarCurso.AutoIncrement = False
            colvarCurso.IsNullable = True
            colvarCurso.IsPrimaryKey = False
            colvarCurso.IsForeignKey = False
            colvarCurso.IsReadOnly = False

            ' Added fourth, at index 3. This is the column whose 500 limit the Curso setter does
            ' not enforce itself.
            schemaTable.Columns.Add(colvarCurso)

            ' Six Conclusao date columns follow with identical settings. They take indexes 4
            ' through 9 in numeric order, so Conclusao1 is 4 and Conclusao6 is 9.
            Dim colvarConclusao1 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao1.ColumnName = "Conclusao1"
            colvarConclusao1.DataType = DbType.DateTime
            colvarConclusao1.MaxLength = 0
            colvarConclusao1.AutoIncrement = False
            ' Every Conclusao column is nullable, which the properties show by reading NULL as
            ' 1900-01-01.
            colvarConclusao1.IsNullable = True
            colvarConclusao1.IsPrimaryKey = False
            colvarConclusao1.IsForeignKey = False
            colvarConclusao1.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao1)

            Dim colvarConclusao2 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao2.ColumnName = "Conclusao2"
            colvarConclusao2.DataType = DbType.DateTime
            colvarConclusao2.MaxLength = 0
            colvarConclusao2.AutoIncrement = False
            colvarConclusao2.IsNullable = True
            colvarConclusao2.IsPrimaryKey = False
            colvarConclusao2.IsForeignKey = False
            colvarConclusao2.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao2)

            Dim colvarConclusao3 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao3.ColumnName = "Conclusao3"
            colvarConclusao3.DataType = DbType.DateTime
            colvarConclusao3.MaxLength = 0
            colvarConclusao3.AutoIncrement = False
            colvarConclusao3.IsNullable = True
            colvarConclusao3.IsPrimaryKey = False
            colvarConclusao3.IsForeignKey = False
            colvarConclusao3.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao3)

            Dim colvarConclusao4 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao4.ColumnName = "Conclusao4"
            colvarConclusao4.DataType = DbType.DateTime
            colvarConclusao4.MaxLength = 0
            colvarConclusao4.AutoIncrement = False
            colvarConclusao4.IsNullable = True
            colvarConclusao4.IsPrimaryKey = False
            colvarConclusao4.IsForeignKey = False
            colvarConclusao4.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao4)

            Dim colvarConclusao5 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao5.ColumnName = "Conclusao5"
            colvarConclusao5.DataType = DbType.DateTime
            colvarConclusao5.MaxLength = 0
            colvarConclusao5.AutoIncrement = False
            colvarConclusao5.IsNullable = True
            colvarConclusao5.IsPrimaryKey = False
            colvarConclusao5.IsForeignKey = False
            colvarConclusao5.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao5)

            Dim colvarConclusao6 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao6.ColumnName = "Conclusao6"
            colvarConclusao6.DataType = DbType.DateTime
            colvarConclusao6.MaxLength = 0
            colvarConclusao6.AutoIncrement = False
            colvarConclusao6.IsNullable = True
            colvarConclusao6.IsPrimaryKey = False
            colvarConclusao6.IsForeignKey = False
            colvarConclusao6.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao6)

            ' Six Transita integer columns follow with the same settings as CodInterno. They take
            ' indexes 10 through 15.
            Dim colvarTransita1 As New TableSchema.TableColumn(schemaTable)
            colvarTransita1.ColumnName = "Transita1"
            colvarTransita1.DataType = DbType.Int32
            colvarTransita1.MaxLength = 0
            colvarTransita1.AutoIncrement = False
            colvarTransita1.IsNullable = True
            colvarTransita1.IsPrimaryKey = False
            colvarTransita1.IsForeignKey = False
            colvarTransita1.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita1)

            Dim colvarTransita2 As New TableSchema.TableColumn(schemaTable)
            colvarTransita2.ColumnName = "Transita2"
            colvarTransita2.DataType = DbType.Int32
            colvarTransita2.MaxLength = 0
            colvarTransita2.AutoIncrement = False
            colvarTransita2.IsNullable = True
            colvarTransita2.IsPrimaryKey = False
            colvarTransita2.IsForeignKey = False
            colvarTransita2.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita2)

            Dim colvarTransita3 As New TableSchema.TableColumn(schemaTable)
            colvarTransita3.ColumnName = "Transita3"
            colvarTransita3.DataType = DbType.Int32
            colvarTransita3.MaxLength = 0
            colvarTransita3.AutoIncrement = False
            colvarTransita3.IsNullable = True
            colvarTransita3.IsPrimaryKey = False
            colvarTransita3.IsForeignKey = False
            colvarTransita3.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita3)

            Dim colvarTransita4 As New TableSchema.TableColumn(schemaTable)
            colvarTransita4.ColumnName = "Transita4"
            colvarTransita4.DataType = DbType.Int32
            colvarTransita4.MaxLength = 0
            colvarTransita4.AutoIncrement = False
            colvarTransita4.IsNullable = True
            colvarTransita4.IsPrimaryKey = False
            colvarTransita4.IsForeignKey = False
            colvarTransita4.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita4)

            Dim colvarTransita5 As New TableSchema.TableColumn(schemaTable)
            colvarTransita5.ColumnName = "Transita5"
            colvarTransita5.DataType = DbType.Int32
            colvarTransita5.MaxLength = 0
            colvarTransita5.AutoIncrement = False
            colvarTransita5.IsNullable = True
            colvarTransita5.IsPrimaryKey = False
            colvarTransita5.IsForeignKey = False
            colvarTransita5.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita5)

            Dim colvarTransita6 As New TableSchema.TableColumn(schemaTable)
            colvarTransita6.ColumnName = "Transita6"
            colvarTransita6.DataType = DbType.Int32
            colvarTransita6.MaxLength = 0
            colvarTransita6.AutoIncrement = False
            colvarTransita6.IsNullable = True
            colvarTransita6.IsPrimaryKey = False
            colvarTransita6.IsForeignKey = False
            colvarTransita6.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita6)

            Dim colvarMedia As New TableSchema.TableColumn(schemaTable)
            colvarMedia.ColumnName = "Media"
            ' Media is a double, so averages are held in binary floating point; for example, 13.1
            ' is not stored exactly.
            colvarMedia.DataType = DbType.Double
            colvarMedia.MaxLength = 0
            colvarMedia.AutoIncrement = False
            colvarMedia.IsNullable = True
            colvarMedia.IsPrimaryKey = False
            colvarMedia.IsForeignKey = False
            colvarMedia.IsReadOnly = False

            ' Added seventeenth, at index 16, which MediaColumn reads.
            schemaTable.Columns.Add(colvarMedia)

            ' Six audit columns end the list, in the order CreatedOn, CreatedBy, ModifiedOn,
            ' ModifiedBy, DeletedOn, DeletedBy. They take indexes 17 through 22, with date and
            ' name columns alternating.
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
            ' CreatedBy, ModifiedBy and DeletedBy are all declared as non-Unicode strings with a
            ' limit of 250.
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

            ' Registering under the table name lets provider-level lookups by that name find this
            ' schema, not only code that goes through this class.
            BaseSchema = schemaTable
            ' Add this TableSchema to the Global SubSonic Schema Collection
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacaoPrimario", schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Each call creates a new Query object over the shared schema. Conditions added to one query
    ''' therefore do not carry into the next call's query.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Reading Schema builds the table definition if no instance has done so yet.
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' The XML attribute name differs in case from the database column PK_HabilitacaoPrimario.
    ''' </summary>
    <XmlAttribute("Pk_HabilitacaoPrimario")> _
    Public Property Pk_HabilitacaoPrimario() As Integer
        Get
            ' The key column is non-nullable, so this getter reads a plain Integer with no Nothing
            ' check and no substitute value, unlike every other integer property.
            Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacaoPrimario)
        End Get
        Set(ByVal value As Integer)
            ' Update sets this before clearing IsNew, so that Save targets the row with this key.
            SetColumnValue(Columns.Pk_HabilitacaoPrimario, value)
        End Set
    End Property

    ''' <summary>
    ''' As an XML attribute, CodInterno is serialized through its getter. Because CodInternoHasValue
    ''' is XmlIgnore, a NULL column goes out as 0 and comes back in as a stored 0.
    ''' </summary>
    <XmlAttribute("CodInterno")> _
    Public Property CodInterno() As Integer
        Get
            ' The value is read as Nullable(Of Integer) first, so a NULL column arrives as Nothing
            ' before the 0 substitute is chosen.
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
            ' A NULL CodInterno reads as 0, the same as a stored 0. CodInternoHasValue tells them
            ' apart.
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            ' Any Integer written here makes the column non-NULL, 0 included. Only
            ' CodInternoHasValue = False writes NULL.
            SetColumnValue(Columns.CodInterno, value)
        End Set
    End Property

    ''' <summary>
    ''' This flag is excluded from XML, so a serialized record cannot carry the difference between
    ''' NULL and 0 for CodInterno.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodInternoHasValue() As Boolean
        Get
            ' This returns True for any stored number, 0 included, and False only when the column
            ' is NULL.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True writes 0 only when the column is currently NULL, so an
            ' existing number is kept.
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
            ' The False branch is tested first, so False always clears the column, even when a
            ' number such as 12 is stored.
            If Not value Then
                SetColumnValue(Columns.CodInterno, Nothing)
            ElseIf value And myTest Is Nothing Then
                ' Example: with the column NULL, setting True stores 0, after which CodInterno
                ' reads 0 and CodInternoHasValue reads True. With 7 stored, setting True leaves 7.
                SetColumnValue(Columns.CodInterno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_Aluno follows the CodInterno pattern. NULL reads as 0, and only Fk_AlunoHasValue
    ''' separates NULL from a stored 0. In XML, NULL goes out as 0.
    ''' </summary>
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            ' Writing 0 here stores 0, not NULL. To clear the column, set Fk_AlunoHasValue to
            ' False.
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And myTest Is Nothing Then
                ' This runs only when FK_Aluno was NULL. An existing value such as 15 is left as
                ' 15.
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Curso is a plain string property. A NULL column reads back as whatever GetColumnValue(Of
    ''' String) gives, with no substitution in this class.
    ''' </summary>
    <XmlAttribute("Curso")> _
    Public Property Curso() As String
        Get
            ' Unlike the value-typed columns, there is no HasValue pair here and no substitute
            ' value is applied.
            Return GetColumnValue(Of String)(Columns.Curso)
        End Get
        Set(ByVal value As String)
            ' The schema caps Curso at 500, but this setter writes the string as given without
            ' checking its length.
            SetColumnValue(Columns.Curso, value)
        End Set
    End Property

    ''' <summary>
    ''' As with CodInterno, this XML attribute comes from the getter. Because Conclusao1HasValue is
    ''' XmlIgnore, a NULL date is serialized as 1900-01-01.
    ''' </summary>
    <XmlAttribute("Conclusao1")> _
    Public Property Conclusao1() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao1)
            ' A NULL column reads as 1 January 1900 and cannot be told apart from a stored
            ' 1900-01-01. Use Conclusao1HasValue to test for NULL. If a NULL value is read and
            ' assigned back, 1900-01-01 is stored and the column is no longer NULL. The same holds
            ' for every DateTime property below.
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Conclusao1, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao1HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao1) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores NULL. Setting True stores 1900-01-01 only when the column is
            ' NULL and leaves an existing date as it is, so True never overwrites a real value.
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao1)
            If Not value Then
                ' Example: after setting False, Conclusao1 reads 1900-01-01 and Conclusao1HasValue
                ' reads False until a date is written.
                SetColumnValue(Columns.Conclusao1, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Conclusao1, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Conclusao2 through Conclusao6 repeat Conclusao1 exactly, each bound to its own name in
    ''' Columns. To keep the properties consistent, a change to the substitute date must be made in
    ''' every date getter and HasValue setter.
    ''' </summary>
    <XmlAttribute("Conclusao2")> _
    Public Property Conclusao2() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao2)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Conclusao2, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao2HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao2) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao2)
            If Not value Then
                SetColumnValue(Columns.Conclusao2, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Conclusao2, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Conclusao3")> _
    Public Property Conclusao3() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao3)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Conclusao3, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao3HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao3) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao3)
            If Not value Then
                SetColumnValue(Columns.Conclusao3, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Conclusao3, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Conclusao4")> _
    Public Property Conclusao4() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao4)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Conclusao4, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao4HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao4) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao4)
            If Not value Then
                SetColumnValue(Columns.Conclusao4, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Conclusao4, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Conclusao5")> _
    Public Property Conclusao5() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao5)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Conclusao5, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao5HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao5) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao5)
            If Not value Then
                SetColumnValue(Columns.Conclusao5, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Conclusao5, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Conclusao6")> _
    Public Property Conclusao6() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao6)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Conclusao6, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao6HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao6) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao6)
            If Not value Then
                SetColumnValue(Columns.Conclusao6, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Conclusao6, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Transita1 through Transita6 repeat the CodInterno pattern, each bound to its own name in
    ''' Columns.
    ''' </summary>
    <XmlAttribute("Transita1")> _
    Public Property Transita1() As Integer
        Get
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita1)
            ' Example: a stored NULL reads as 0 and a stored 1 reads as 1. Transita1HasValue is
            ' False only in the NULL case.
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Transita1, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita1HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Transita1) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita1)
            If Not value Then
                SetColumnValue(Columns.Transita1, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Transita1, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Transita2")> _
    Public Property Transita2() As Integer
        Get
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita2)
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Transita2, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita2HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Transita2) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita2)
            If Not value Then
                SetColumnValue(Columns.Transita2, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Transita2, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Transita3")> _
    Public Property Transita3() As Integer
        Get
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita3)
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Transita3, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita3HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Transita3) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita3)
            If Not value Then
                SetColumnValue(Columns.Transita3, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Transita3, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Transita4")> _
    Public Property Transita4() As Integer
        Get
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita4)
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Transita4, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita4HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Transita4) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita4)
            If Not value Then
                SetColumnValue(Columns.Transita4, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Transita4, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Transita5")> _
    Public Property Transita5() As Integer
        Get
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita5)
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Transita5, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita5HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Transita5) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita5)
            If Not value Then
                SetColumnValue(Columns.Transita5, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Transita5, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Transita6")> _
    Public Property Transita6() As Integer
        Get
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita6)
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Transita6, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita6HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Transita6) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita6)
            If Not value Then
                SetColumnValue(Columns.Transita6, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Transita6, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Media is serialized through its getter, so in XML a NULL average appears as 0.
    ''' </summary>
    <XmlAttribute("Media")> _
    Public Property Media() As Double
        Get
            Dim oResult As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            ' NULL reads as 0.0 and can only be told apart from a stored zero through
            ' MediaHasValue.
            Return (If(oResult Is Nothing, 0, oResult.Value))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Media, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MediaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Media) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If Not value Then
                ' After clearing, Media reads 0 and MediaHasValue reads False.
                SetColumnValue(Columns.Media, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.Media, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedOn follows the date pattern. Insert copies whatever date the caller passes, so this
    ''' class does not compute the creation time itself.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Insert and Update copy the caller's argument into CreatedBy. This is separate from the user
    ''' name they pass to Save.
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
    ''' ModifiedOn follows the date pattern. Neither Insert nor Update computes a time for it; both
    ''' store the argument they receive.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And myTest Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' ModifiedBy is a string and can hold NULL. The schema sets a 250 limit, which this setter
    ''' does not check.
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
    ''' Writing a date here only stores it in DeletedOn. No method in this class deletes a row.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            Return (If(oResult Is Nothing, New DateTime(1900, 1, 1), oResult.Value))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim myTest = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                ' This returns DeletedOn to NULL. DeletedOn then reads 1900-01-01 and
                ' DeletedOnHasValue reads False.
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And myTest Is Nothing Then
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
            ' As with the other string columns, Nothing stores NULL and the 250 limit is not
            ' checked here.
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Inserts one row built from the arguments. The key is not set because the column is
    ''' auto-increment. Only the string columns can be left NULL here. DeletedOn, for example,
    ''' always receives a date, so this method never inserts a record with an empty DeletedOn.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao1 As DateTime, ByVal varConclusao2 As DateTime, ByVal varConclusao3 As DateTime, ByVal varConclusao4 As DateTime, ByVal varConclusao5 As DateTime, ByVal varConclusao6 As DateTime, ByVal varTransita1 As Integer, ByVal varTransita2 As Integer, ByVal varTransita3 As Integer, ByVal varTransita4 As Integer, ByVal varTransita5 As Integer, ByVal varTransita6 As Integer, ByVal varMedia As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor applies defaults and marks the record new. The assignments
        ' below then overwrite all 22 non-key columns.
        Dim item As New HabilitacaoPrimario()

        ' Each assignment goes through its typed setter. A varCodInterno of 0 is therefore stored
        ' as 0, never as NULL.
        item.CodInterno = varCodInterno

        item.Fk_Aluno = varFk_Aluno

        item.Curso = varCurso

        ' Passing New DateTime(1900, 1, 1) stores that date. The property later reads it the same
        ' way it reads NULL, while Conclusao1HasValue reports True.
        item.Conclusao1 = varConclusao1

        item.Conclusao2 = varConclusao2

        item.Conclusao3 = varConclusao3

        item.Conclusao4 = varConclusao4

        item.Conclusao5 = varConclusao5

        item.Conclusao6 = varConclusao6

        item.Transita1 = varTransita1

        item.Transita2 = varTransita2

        item.Transita3 = varTransita3

        item.Transita4 = varTransita4

        item.Transita5 = varTransita5

        item.Transita6 = varTransita6

        item.Media = varMedia

        ' The caller supplies CreatedOn like any other argument, and it is stored exactly as
        ' passed.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        ' Each assignment targets a different column, so their order does not matter. Nothing
        ' reaches the database until Save runs below.
        item.DeletedBy = varDeletedBy

        ' HttpContext.Current is Nothing outside an ASP.NET request, for example on a background
        ' thread or in a test. In that case the thread's principal supplies the user name. Both
        ' branches pass only the identity name to Save.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' The name comes from the user attached to the current request. It is passed to Save
            ' as a plain string.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a request, this principal is the only source of the name, so the value is
            ' whatever identity the calling thread carries.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates the row whose key is varPk_HabilitacaoPrimario. The parameters are non-nullable
    ''' value types or strings, so this method can never write NULL to CodInterno, Fk_Aluno, the
    ''' dates, the Transita columns or Media. A caller with no date must still pass some DateTime,
    ''' and that value is stored.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_HabilitacaoPrimario As Integer, ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao1 As DateTime, ByVal varConclusao2 As DateTime, ByVal varConclusao3 As DateTime, ByVal varConclusao4 As DateTime, ByVal varConclusao5 As DateTime, ByVal varConclusao6 As DateTime, ByVal varTransita1 As Integer, ByVal varTransita2 As Integer, ByVal varTransita3 As Integer, ByVal varTransita4 As Integer, ByVal varTransita5 As Integer, ByVal varTransita6 As Integer, ByVal varMedia As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The constructor marks this item new. IsNew is set back to False further down so that
        ' Save updates instead of inserting.
        Dim item As New HabilitacaoPrimario()
        ' The key given by the caller selects the row to update. No new key is generated, because
        ' only an insert lets the database assign one.
        item.Pk_HabilitacaoPrimario = varPk_HabilitacaoPrimario

        ' Every non-key column receives an argument. A caller who means to change only Curso still
        ' needs the other 21 current values, or those columns change too.
        item.CodInterno = varCodInterno

        item.Fk_Aluno = varFk_Aluno

        item.Curso = varCurso

        item.Conclusao1 = varConclusao1

        item.Conclusao2 = varConclusao2

        item.Conclusao3 = varConclusao3

        item.Conclusao4 = varConclusao4

        item.Conclusao5 = varConclusao5

        item.Conclusao6 = varConclusao6

        item.Transita1 = varTransita1

        item.Transita2 = varTransita2

        item.Transita3 = varTransita3

        item.Transita4 = varTransita4

        item.Transita5 = varTransita5

        item.Transita6 = varTransita6

        item.Media = varMedia

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' New() marked the item as new, so without this Save would insert a new row instead of
        ' updating the row whose key was set above. The existing row is never loaded first, so
        ' every column is overwritten with the arguments, including CreatedOn, CreatedBy,
        ' DeletedOn and DeletedBy.
        item.IsNew = False


        ' The user name for Save is chosen the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' This returns the TableColumn definition, not a row value, for use when building queries on
    ''' PK_HabilitacaoPrimario.
    ''' </summary>
    Public Shared ReadOnly Property Pk_HabilitacaoPrimarioColumn() As TableSchema.TableColumn
        Get
            ' Every typed column accessor reads Schema.Columns by position, so it depends on the
            ' order of the Columns.Add calls in GetTableSchema. Adding or reordering a column
            ' there shifts these indexes. For example, CursoColumn is 3 because Curso is the
            ' fourth column added.
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property CodInternoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches the second Columns.Add call, CodInterno.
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

    Public Shared ReadOnly Property Conclusao1Column() As TableSchema.TableColumn
        Get
            ' Index 4 is the first of the six Conclusao columns. The block runs through index 9
            ' for Conclusao6.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao3Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao4Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao5Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao6Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Transita1Column() As TableSchema.TableColumn
        Get
            ' Index 10 starts the Transita block, which ends at 15 with Transita6Column.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Transita2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Transita3Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Transita4Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Transita5Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Transita6Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is Media, the seventeenth column added.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 17 through 22 cover the six audit columns in the order they are added.
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 22 is the last one. The collection holds 23 columns, so no accessor may use an
            ' index above 22.
            Return Schema.Columns(22)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that GetColumnValue, SetColumnValue and queries use as keys.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A VB Structure must declare at least one instance member, and with only Shared fields it
        ''' would not compile. This field exists only to make Columns a valid Structure.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Each string must match the ColumnName given in GetTableSchema exactly, since column
        ''' values are found by these names.
        ''' </summary>
        Public Shared Pk_HabilitacaoPrimario As String = "PK_HabilitacaoPrimario"


        ''' <summary>
        ''' These names are Shared fields rather than constants. Every property reads the current
        ''' field value on each get and set.
        ''' </summary>
        Public Shared CodInterno As String = "CodInterno"

        ''' <summary>
        ''' The value keeps the database spelling FK_Aluno, while the field name uses Fk_Aluno.
        ''' Callers passing a literal to the column-value constructor need this spelling.
        ''' </summary>
        Public Shared Fk_Aluno As String = "FK_Aluno"

        Public Shared Curso As String = "Curso"

        ''' <summary>
        ''' From CodInterno onward, each field name matches its string exactly. Only the key and
        ''' FK_Aluno differ in case from their field names.
        ''' </summary>
        Public Shared Conclusao1 As String = "Conclusao1"

        Public Shared Conclusao2 As String = "Conclusao2"

        Public Shared Conclusao3 As String = "Conclusao3"

        Public Shared Conclusao4 As String = "Conclusao4"

        Public Shared Conclusao5 As String = "Conclusao5"

        Public Shared Conclusao6 As String = "Conclusao6"

        Public Shared Transita1 As String = "Transita1"

        Public Shared Transita2 As String = "Transita2"

        Public Shared Transita3 As String = "Transita3"

        Public Shared Transita4 As String = "Transita4"

        Public Shared Transita5 As String = "Transita5"

        Public Shared Transita6 As String = "Transita6"

        Public Shared Media As String = "Media"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        Public Shared DeletedOn As String = "DeletedOn"

        ''' <summary>
        ''' This is the last of 23 names, one for each column added in GetTableSchema.
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
#End Region

End Class
End Namespace
