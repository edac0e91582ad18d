Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Active record class for MunicipioVencimentoSubFamiliar
''' </summary>
<System.Serializable()> _
Partial Public Class MunicipioVencimentoSubFamiliar
    Inherits ActiveRecord(Of MunicipioVencimentoSubFamiliar)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Schema setup must run before defaults are applied or a row is loaded, because column values
    ''' are read and written through the table schema.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        ' InitSetDefaults is the same helper that the key and column loading constructors call. So
        ' every constructor except the Boolean one applies SetDefaults at this same point, after
        ' the schema exists and before the record state is decided.
        InitSetDefaults()
        ' Marking the record new makes the first Save an insert.
        MarkNew()
    End Sub

    ''' <summary>
    ''' This overload skips SetDefaults, so column values start empty unless database defaults are
    ''' forced.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' The schema is built first here as well, so ForceDefaults below has the table definition
        ' to work from.
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' MarkNew runs on both branches, so True and False alike give a record that Save inserts.
        ' The flag only decides whether ForceDefaults fills the columns first.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Private wrapper used by three of the four constructors. Only the Boolean overload goes
    ''' around it, and that is how that overload avoids SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Unlike the other constructors, this one does not call MarkNew; the record's state comes from
    ''' LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        ' Defaults go in before the row is read, so the values LoadByKey brings in are the ones
        ' left on the record rather than being replaced by defaults afterwards.
        InitSetDefaults()
        ' keyID is an Object and is handed on as is. For this table it is matched against the
        ' Int32 PK_MunicipioVencimentoSubFamiliar column, the only column flagged as primary key.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column name and value rather than by the key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnName must be a database column name, such as the strings in the Columns structure.
        ' FK_MunicipioVencimento is the column spelling, while the property spelling
        ' Fk_MunicipioVencimento differs in case.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Protected Shared entry point that the constructors and the Schema property share. It only
    ''' forwards to GetTableSchema, so the build logic lives in one place.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Single read path for the schema, used by CreateQuery and all fifteen typed column accessors,
    ''' so none of them touches BaseSchema directly.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Reading Schema before any instance exists still builds the schema on demand.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the fifteen-column description of the table, one TableColumn per database column. It
    ''' then publishes it twice: on BaseSchema for this class, and with the named provider for
    ''' queries. The IsSchemaInitialized test means a repeat call from any constructor does nothing
    ''' beyond that check.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The schema is built only once and then reused by every later instance through
        ' BaseSchema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("MunicipioVencimentoSubFamiliar", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The new collection is assigned before the first Add, so the columns below go into it
            ' in exactly the order written.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            ' Columns must be added in this order, because the typed column accessors read them by
            ' position, 0 through 14.
            Dim colvarPk_MunicipioVencimentoSubFamiliar As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The database name is spelled PK_ in capitals, while the property and its XML
            ' attribute use Pk_. GetColumnValue and SetColumnValue calls must use this spelling.
            colvarPk_MunicipioVencimentoSubFamiliar.ColumnName = "PK_MunicipioVencimentoSubFamiliar"
            ' MaxLength is 0 on every Int32, Boolean and DateTime column in this schema; only the
            ' three AnsiString columns carry a length.
            colvarPk_MunicipioVencimentoSubFamiliar.DataType = DbType.Int32
            colvarPk_MunicipioVencimentoSubFamiliar.MaxLength = 0
            ' The key is auto-increment: Insert never assigns it, and Update relies on it to find
            ' the row.
            colvarPk_MunicipioVencimentoSubFamiliar.AutoIncrement = True
            ' This is the only column declared non-nullable, since every other column below sets
            ' IsNullable True. That is why the key getter reads a plain Integer while the other
            ' numeric getters read a Nullable.
            colvarPk_MunicipioVencimentoSubFamiliar.IsNullable = False
            colvarPk_MunicipioVencimentoSubFamiliar.IsPrimaryKey = True
            colvarPk_MunicipioVencimentoSubFamiliar.IsForeignKey = False
            ' The key is not read-only, which lets the Pk property setter assign it; Update
            ' depends on that to pick the row to change.
            colvarPk_MunicipioVencimentoSubFamiliar.IsReadOnly = False
            tblSchema.Columns.Add(colvarPk_MunicipioVencimentoSubFamiliar)
            Dim colvarFk_MunicipioVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_MunicipioVencimento.ColumnName = "FK_MunicipioVencimento"
            colvarFk_MunicipioVencimento.DataType = DbType.Int32
            colvarFk_MunicipioVencimento.MaxLength = 0
            colvarFk_MunicipioVencimento.AutoIncrement = False
            ' This column is nullable, so the property getter has to map null to 0.
            colvarFk_MunicipioVencimento.IsNullable = True
            colvarFk_MunicipioVencimento.IsPrimaryKey = False
            ' Despite the FK_ prefix, this column is not flagged as a foreign key. IsForeignKey is
            ' False on every column here, so the schema itself declares no link to another table.
            colvarFk_MunicipioVencimento.IsForeignKey = False
            colvarFk_MunicipioVencimento.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_MunicipioVencimento)
            Dim colvarEscalaoAbono As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarEscalaoAbono.ColumnName = "EscalaoAbono"
            colvarEscalaoAbono.DataType = DbType.Int32
            colvarEscalaoAbono.MaxLength = 0
            colvarEscalaoAbono.AutoIncrement = False
            ' Nullable like the FK column, so EscalaoAbono also reads null as 0 and has an
            ' EscalaoAbonoHasValue companion.
            colvarEscalaoAbono.IsNullable = True
            colvarEscalaoAbono.IsPrimaryKey = False
            colvarEscalaoAbono.IsForeignKey = False
            colvarEscalaoAbono.IsReadOnly = False
            tblSchema.Columns.Add(colvarEscalaoAbono)
            Dim colvarGravidez As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarGravidez.ColumnName = "Gravidez"
            ' DbType.Boolean matches the Boolean property type; RegimeMonoparental below is the
            ' only other column of this type.
            colvarGravidez.DataType = DbType.Boolean
            colvarGravidez.MaxLength = 0
            colvarGravidez.AutoIncrement = False
            colvarGravidez.IsNullable = True
            colvarGravidez.IsPrimaryKey = False
            colvarGravidez.IsForeignKey = False
            colvarGravidez.IsReadOnly = False
            tblSchema.Columns.Add(colvarGravidez)
            ' The next four columns, at indexes 4 through 7, are nullable Int32 columns with
            ' identical settings that differ only in name.
            Dim colvarNumFilhosMenor12Meses As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumFilhosMenor12Meses.ColumnName = "NumFilhosMenor12Meses"
            colvarNumFilhosMenor12Meses.DataType = DbType.Int32
            colvarNumFilhosMenor12Meses.MaxLength = 0
            colvarNumFilhosMenor12Meses.AutoIncrement = False
            colvarNumFilhosMenor12Meses.IsNullable = True
            colvarNumFilhosMenor12Meses.IsPrimaryKey = False
            colvarNumFilhosMenor12Meses.IsForeignKey = False
            colvarNumFilhosMenor12Meses.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumFilhosMenor12Meses)
            Dim colvarNumFilhos12Meses36Meses As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumFilhos12Meses36Meses.ColumnName = "NumFilhos12Meses36Meses"
            colvarNumFilhos12Meses36Meses.DataType = DbType.Int32
            colvarNumFilhos12Meses36Meses.MaxLength = 0
            colvarNumFilhos12Meses36Meses.AutoIncrement = False
            colvarNumFilhos12Meses36Meses.IsNullable = True
            colvarNumFilhos12Meses36Meses.IsPrimaryKey = False
            colvarNumFilhos12Meses36Meses.IsForeignKey = False
            colvarNumFilhos12Meses36Meses.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumFilhos12Meses36Meses)
            Dim colvarNumFilhosMaior36Meses As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumFilhosMaior36Meses.ColumnName = "NumFilhosMaior36Meses"
            colvarNumFilhosMaior36Meses.DataType = DbType.Int32
            colvarNumFilhosMaior36Meses.MaxLength = 0
            colvarNumFilhosMaior36Meses.AutoIncrement = False
            colvarNumFilhosMaior36Meses.IsNullable = True
            colvarNumFilhosMaior36Meses.IsPrimaryKey = False
            colvarNumFilhosMaior36Meses.IsForeignKey = False
            colvarNumFilhosMaior36Meses.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumFilhosMaior36Meses)
            Dim colvarNumFilhosDeficientes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumFilhosDeficientes.ColumnName = "NumFilhosDeficientes"
            colvarNumFilhosDeficientes.DataType = DbType.Int32
            colvarNumFilhosDeficientes.MaxLength = 0
            colvarNumFilhosDeficientes.AutoIncrement = False
            colvarNumFilhosDeficientes.IsNullable = True
            colvarNumFilhosDeficientes.IsPrimaryKey = False
            colvarNumFilhosDeficientes.IsForeignKey = False
            colvarNumFilhosDeficientes.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumFilhosDeficientes)
            ' RegimeMonoparental is added ninth, at index 8, which RegimeMonoparentalColumn reads
            ' by that number.
            Dim colvarRegimeMonoparental As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRegimeMonoparental.ColumnName = "RegimeMonoparental"
            colvarRegimeMonoparental.DataType = DbType.Boolean
            colvarRegimeMonoparental.MaxLength = 0
            colvarRegimeMonoparental.AutoIncrement = False
            colvarRegimeMonoparental.IsNullable = True
            colvarRegimeMonoparental.IsPrimaryKey = False
            colvarRegimeMonoparental.IsForeignKey = False
            colvarRegimeMonoparental.IsReadOnly = False
            tblSchema.Columns.Add(colvarRegimeMonoparental)
            ' The audit group starts at index 9 and alternates a DateTime with an AnsiString:
            ' CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' CreatedBy is a non-Unicode string of at most 250 characters; ModifiedBy and
            ' DeletedBy have the same size.
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedOn)
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            ' DeletedBy is the last column added, at index 14, matching the DeletedByColumn
            ' accessor.
            tblSchema.Columns.Add(colvarDeletedBy)
            ' The schema is registered with the same named provider it was created with, so
            ' queries that name this table resolve to this definition.
            BaseSchema = tblSchema
            ' add this schema to the provider.
            ' so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("MunicipioVencimentoSubFamiliar", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' The query is built over the shared schema, so it targets the dbo table on the named
    ''' provider.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' A new Query object is created from the shared schema on every call, so conditions one
        ' caller adds never carry over into another caller's query. The schema is also built first
        ' if no instance has done it yet.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' XML attribute names use the property casing Pk_, not the column name PK_, so serialized
    ''' output and database column names differ.
    ''' </summary>
    <XmlAttribute("Pk_MunicipioVencimentoSubFamiliar")> _
    Public Property Pk_MunicipioVencimentoSubFamiliar() As Integer
        Get
            ' A plain Integer read is used because the column is declared non-nullable in
            ' GetTableSchema.
            Return GetColumnValue(Of Integer)("PK_MunicipioVencimentoSubFamiliar")
        End Get
        Set(ByVal value As Integer)
            ' Update sets the key through here before Save, so the value assigned decides which
            ' row is changed.
            SetColumnValue("PK_MunicipioVencimentoSubFamiliar", value)
        End Set
    End Property

    <XmlAttribute("Fk_MunicipioVencimento")> _
    Public Property Fk_MunicipioVencimento() As Integer
        Get
            ' A null column reads as 0, the same as a stored zero; use
            ' Fk_MunicipioVencimentoHasValue to tell them apart.
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("FK_MunicipioVencimento")
            If Not myValue.HasValue Then
                Return 0
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any Integer, 0 included, is stored as a real value, so afterwards
            ' Fk_MunicipioVencimentoHasValue reads True; only that property's setter can put null
            ' back. The same holds for the setter of every nullable numeric, Boolean and date
            ' column in this class.
            SetColumnValue("FK_MunicipioVencimento", value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML, so serialization emits only the value attribute, and a null column is
    ''' written as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MunicipioVencimentoHasValue() As Boolean
        Get
            ' Uses the same Nullable read as the main getter, but returns whether a value is
            ' present instead of substituting 0.
            If GetColumnValue(Of System.Nullable(Of Integer))("FK_MunicipioVencimento").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before branching, because setting True must know whether
            ' the column is already filled.
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("FK_MunicipioVencimento")
            ' Setting False stores null. Setting True only fills in 0 when the column is null and
            ' leaves an existing value untouched; with 7 stored, setting True keeps 7.
            If Not value Then
                SetColumnValue("FK_MunicipioVencimento", Nothing)
            ElseIf value And Not myValue.HasValue Then
                SetColumnValue("FK_MunicipioVencimento", CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-zero reading as Fk_MunicipioVencimento: a null EscalaoAbono and a stored 0 both
    ''' return 0.
    ''' </summary>
    <XmlAttribute("EscalaoAbono")> _
    Public Property EscalaoAbono() As Integer
        Get
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("EscalaoAbono")
            If Not myValue.HasValue Then
                Return 0
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue("EscalaoAbono", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EscalaoAbonoHasValue() As Boolean
        Get
            ' Reports presence only; EscalaoAbono itself cannot show whether the 0 it returns came
            ' from null.
            If GetColumnValue(Of System.Nullable(Of Integer))("EscalaoAbono").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("EscalaoAbono")
            If Not value Then
                SetColumnValue("EscalaoAbono", Nothing)
            ElseIf value And Not myValue.HasValue Then
                ' Worked through: with EscalaoAbono null, setting EscalaoAbonoHasValue True stores
                ' 0. EscalaoAbono still returns 0, but EscalaoAbonoHasValue now reads True, and
                ' setting it False restores null.
                SetColumnValue("EscalaoAbono", CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Gravidez")> _
    Public Property Gravidez() As Boolean
        Get
            ' A null column reads as False, the same as a stored False; GravidezHasValue
            ' distinguishes them.
            Dim myValue = GetColumnValue(Of System.Nullable(Of Boolean))("Gravidez")
            If Not myValue.HasValue Then
                Return False
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False stores a real False, so GravidezHasValue becomes True even though
            ' Gravidez reads False exactly as it did while null.
            SetColumnValue("Gravidez", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property GravidezHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))("Gravidez").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of Boolean))("Gravidez")
            If Not value Then
                ' Setting GravidezHasValue False clears the column to null; to store an actual
                ' False, assign Gravidez instead.
                SetColumnValue("Gravidez", Nothing)
            ElseIf value And Not myValue.HasValue Then
                ' Turning HasValue on for a null flag stores False, not True.
                SetColumnValue("Gravidez", CType(False, Boolean))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The next four counts repeat the nullable Integer pattern of EscalaoAbono: null reads as 0,
    ''' and each has a HasValue companion to tell null from a stored 0.
    ''' </summary>
    <XmlAttribute("NumFilhosMenor12Meses")> _
    Public Property NumFilhosMenor12Meses() As Integer
        Get
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosMenor12Meses")
            If Not myValue.HasValue Then
                Return 0
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter stores any Integer as given, with no range check here, so a negative
            ' count reaches the column unchanged.
            SetColumnValue("NumFilhosMenor12Meses", value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML like every HasValue property, so serialized output carries
    ''' NumFilhosMenor12Meses as 0 for both null and zero.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumFilhosMenor12MesesHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosMenor12Meses").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosMenor12Meses")
            If Not value Then
                SetColumnValue("NumFilhosMenor12Meses", Nothing)
            ElseIf value And Not myValue.HasValue Then
                SetColumnValue("NumFilhosMenor12Meses", CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as NumFilhosMenor12Meses: null reads 0, and NumFilhos12Meses36MesesHasValue
    ''' separates null from 0.
    ''' </summary>
    <XmlAttribute("NumFilhos12Meses36Meses")> _
    Public Property NumFilhos12Meses36Meses() As Integer
        Get
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhos12Meses36Meses")
            If Not myValue.HasValue Then
                Return 0
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue("NumFilhos12Meses36Meses", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumFilhos12Meses36MesesHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))("NumFilhos12Meses36Meses").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhos12Meses36Meses")
            If Not value Then
                SetColumnValue("NumFilhos12Meses36Meses", Nothing)
            ElseIf value And Not myValue.HasValue Then
                SetColumnValue("NumFilhos12Meses36Meses", CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads 0 for null, like the other count properties; check NumFilhosMaior36MesesHasValue when
    ''' null must be told apart.
    ''' </summary>
    <XmlAttribute("NumFilhosMaior36Meses")> _
    Public Property NumFilhosMaior36Meses() As Integer
        Get
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosMaior36Meses")
            If Not myValue.HasValue Then
                Return 0
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue("NumFilhosMaior36Meses", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumFilhosMaior36MesesHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosMaior36Meses").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosMaior36Meses")
            If Not value Then
                SetColumnValue("NumFilhosMaior36Meses", Nothing)
            ElseIf value And Not myValue.HasValue Then
                SetColumnValue("NumFilhosMaior36Meses", CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads 0 for null; NumFilhosDeficientesHasValue is the only way to see that the column is
    ''' empty.
    ''' </summary>
    <XmlAttribute("NumFilhosDeficientes")> _
    Public Property NumFilhosDeficientes() As Integer
        Get
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosDeficientes")
            If Not myValue.HasValue Then
                Return 0
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue("NumFilhosDeficientes", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumFilhosDeficientesHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosDeficientes").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of Integer))("NumFilhosDeficientes")
            ' With NumFilhosDeficientes null, setting True stores 0, while with 2 stored, setting
            ' True changes nothing. Setting False clears either case to null.
            If Not value Then
                SetColumnValue("NumFilhosDeficientes", Nothing)
            ElseIf value And Not myValue.HasValue Then
                SetColumnValue("NumFilhosDeficientes", CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Gravidez: a null column and a stored False both read False, and
    ''' RegimeMonoparentalHasValue distinguishes them.
    ''' </summary>
    <XmlAttribute("RegimeMonoparental")> _
    Public Property RegimeMonoparental() As Boolean
        Get
            Dim myValue = GetColumnValue(Of System.Nullable(Of Boolean))("RegimeMonoparental")
            If Not myValue.HasValue Then
                Return False
            Else
                Return myValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue("RegimeMonoparental", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RegimeMonoparentalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))("RegimeMonoparental").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of Boolean))("RegimeMonoparental")
            If Not value Then
                SetColumnValue("RegimeMonoparental", Nothing)
            ElseIf value And Not myValue.HasValue Then
                ' As with Gravidez, enabling HasValue on a null column stores False.
                ' RegimeMonoparental reads False both before and after, while the HasValue
                ' property changes from False to True.
                SetColumnValue("RegimeMonoparental", CType(False, Boolean))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            ' The column is read as Nullable(Of DateTime), so a null can be detected before the
            ' fallback date is chosen.
            Dim myValue = GetColumnValue(Of System.Nullable(Of DateTime))("CreatedOn")
            If Not myValue.HasValue Then
                ' A null date reads as 1 January 1900. Assigning that value back through the
                ' setter stores a real date, so the column no longer reads as null; use
                ' CreatedOnHasValue to test for absence.
                result = New DateTime(1900, 1, 1)
            Else
                result = myValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' The setter takes a non-nullable DateTime, so it always stores a date; only setting
            ' CreatedOnHasValue to False writes null.
            SetColumnValue("CreatedOn", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))("CreatedOn").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of DateTime))("CreatedOn")
            If Not value Then
                ' Clearing writes null, after which CreatedOn reads 1 January 1900 again and
                ' CreatedOnHasValue reads False.
                SetColumnValue("CreatedOn", Nothing)
            ElseIf value And Not myValue.HasValue Then
                ' Turning HasValue on for a null date stores the same 1900-01-01 value the getter
                ' returns for null, so the two cases read the same afterwards.
                SetColumnValue("CreatedOn", CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' No default is substituted here, unlike the numeric, boolean and date getters.
            Return GetColumnValue(Of String)("CreatedBy")
        End Get
        Set(ByVal value As String)
            ' The string is stored as given, Nothing included; this setter does not check the
            ' 250-character limit set in the schema.
            SetColumnValue("CreatedBy", value)
        End Set
    End Property

    ''' <summary>
    ''' Reads 1 January 1900 for null, the same substitution as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            Dim myValue = GetColumnValue(Of System.Nullable(Of DateTime))("ModifiedOn")
            If Not myValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = myValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue("ModifiedOn", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))("ModifiedOn").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of DateTime))("ModifiedOn")
            If Not value Then
                SetColumnValue("ModifiedOn", Nothing)
            ElseIf value And Not myValue.HasValue Then
                ' Worked through: with ModifiedOn null, setting ModifiedOnHasValue True stores
                ' 1900-01-01. ModifiedOn returns that date before and after, and only
                ' ModifiedOnHasValue changes from False to True.
                SetColumnValue("ModifiedOn", CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returned as stored, so a null column reads as Nothing; the string audit columns have
            ' no HasValue companion.
            Return GetColumnValue(Of String)("ModifiedBy")
        End Get
        Set(ByVal value As String)
            SetColumnValue("ModifiedBy", value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1 January 1900 here too, so a record with no deletion date and one dated
    ''' 1900-01-01 look the same unless DeletedOnHasValue is checked.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim result As DateTime
            Dim myValue = GetColumnValue(Of System.Nullable(Of DateTime))("DeletedOn")
            If Not myValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = myValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime assigned here, even 1900-01-01, is stored as a real date and makes
            ' DeletedOnHasValue True.
            SetColumnValue("DeletedOn", value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))("DeletedOn").HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim myValue = GetColumnValue(Of System.Nullable(Of DateTime))("DeletedOn")
            If Not value Then
                SetColumnValue("DeletedOn", Nothing)
            ElseIf value And Not myValue.HasValue Then
                SetColumnValue("DeletedOn", CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            ' Like CreatedBy and ModifiedBy, no substitution is made, so Nothing comes back for a
            ' null column.
            Return GetColumnValue(Of String)("DeletedBy")
        End Get
        Set(ByVal value As String)
            SetColumnValue("DeletedBy", value)
        End Set
    End Property

#End Region

#Region "Inserts and Updates"

    ''' <summary>
    ''' Takes every column except the auto-increment key, in schema order, and writes each through
    ''' its typed setter before a single Save. To insert nulls, build an instance and clear the
    ''' HasValue properties before calling Save instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_MunicipioVencimento As Integer, ByVal varEscalaoAbono As Integer, ByVal varGravidez As Boolean, ByVal varNumFilhosMenor12Meses As Integer, ByVal varNumFilhos12Meses36Meses As Integer, ByVal varNumFilhosMaior36Meses As Integer, ByVal varNumFilhosDeficientes As Integer, ByVal varRegimeMonoparental As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor marks the record new, so Save inserts. The primary key is
        ' auto-increment and is left unset for the database to assign.
        Dim item As MunicipioVencimentoSubFamiliar = New MunicipioVencimentoSubFamiliar()

        ' Each typed setter stores a non-null value, so a row inserted this way never has null in
        ' the nullable columns; 0, False or the given date is written instead.
        item.Fk_MunicipioVencimento = varFk_MunicipioVencimento
        item.EscalaoAbono = varEscalaoAbono
        item.Gravidez = varGravidez
        item.NumFilhosMenor12Meses = varNumFilhosMenor12Meses
        item.NumFilhos12Meses36Meses = varNumFilhos12Meses36Meses
        item.NumFilhosMaior36Meses = varNumFilhosMaior36Meses
        item.NumFilhosDeficientes = varNumFilhosDeficientes
        item.RegimeMonoparental = varRegimeMonoparental
        ' Dates are always written as passed, so DeletedOn and the other dates are never left null
        ' by this method; a placeholder date becomes a stored value.
        item.CreatedOn = varCreatedOn
        ' Strings are assigned as given, so a Nothing argument reaches the column as Nothing.
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Outside a web request there is no HttpContext, so the user name recorded by Save comes
        ' from the thread principal instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Inside a web request, the name of the request's current user is passed to Save.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Takes the key first, then the same fourteen values in the same order as Insert, and
    ''' overwrites the matching row with them.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MunicipioVencimentoSubFamiliar As Integer, ByVal varFk_MunicipioVencimento As Integer, ByVal varEscalaoAbono As Integer, ByVal varGravidez As Boolean, ByVal varNumFilhosMenor12Meses As Integer, ByVal varNumFilhos12Meses36Meses As Integer, ByVal varNumFilhosMaior36Meses As Integer, ByVal varNumFilhosDeficientes As Integer, ByVal varRegimeMonoparental As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Built with the parameterless constructor, so the item goes through SetDefaults and
        ' MarkNew as for an insert, and nothing is loaded from the database first.
        Dim item As MunicipioVencimentoSubFamiliar = New MunicipioVencimentoSubFamiliar()

        item.Pk_MunicipioVencimentoSubFamiliar = varPk_MunicipioVencimentoSubFamiliar
        item.Fk_MunicipioVencimento = varFk_MunicipioVencimento
        item.EscalaoAbono = varEscalaoAbono
        item.Gravidez = varGravidez
        item.NumFilhosMenor12Meses = varNumFilhosMenor12Meses
        item.NumFilhos12Meses36Meses = varNumFilhos12Meses36Meses
        item.NumFilhosMaior36Meses = varNumFilhosMaior36Meses
        item.NumFilhosDeficientes = varNumFilhosDeficientes
        item.RegimeMonoparental = varRegimeMonoparental
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The item is built fresh rather than loaded, so this flag is what makes Save update the
        ' row matching the primary key instead of inserting a new one. Every column is overwritten
        ' with the arguments, including the audit fields, so callers must pass the current values
        ' of anything they mean to keep.
        item.IsNew = False

        ' The user name is chosen exactly as in Insert: from the web request's user when there is
        ' one, otherwise from the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_MunicipioVencimentoSubFamiliarColumn() As TableSchema.TableColumn
        Get
            ' These indexes follow the order in which GetTableSchema adds the columns; reordering
            ' or inserting a column there shifts every accessor in this region.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_MunicipioVencimento, the second column added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_MunicipioVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoAbonoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property GravidezColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NumFilhosMenor12MesesColumn() As TableSchema.TableColumn
        Get
            ' Indexes 4 through 7 hold the four count columns in the order they were added.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NumFilhos12Meses36MesesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NumFilhosMaior36MesesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NumFilhosDeficientesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Index 8 is RegimeMonoparental, the last column before the audit group.
    ''' </summary>
    Public Shared ReadOnly Property RegimeMonoparentalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 9 through 14 are the six audit columns in the order they were added.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' DeletedBy is the last column added, so 14 is the highest valid index; a new column
            ' appended in GetTableSchema would take index 15.
            Return Schema.Columns(14)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Gives callers the database column names as shared String fields, for use wherever a column
    ''' name string is expected, such as the two-argument constructor.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member, so this field
        ''' exists only to satisfy that rule; the shared column names below are what callers use.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' These names match the ColumnName values set in GetTableSchema, including the PK_ and FK_
        ''' casing, which differs from the property names.
        ''' </summary>
        Public Shared Pk_MunicipioVencimentoSubFamiliar As String = "PK_MunicipioVencimentoSubFamiliar"
        Public Shared Fk_MunicipioVencimento As String = "FK_MunicipioVencimento"
        Public Shared EscalaoAbono As String = "EscalaoAbono"
        Public Shared Gravidez As String = "Gravidez"
        Public Shared NumFilhosMenor12Meses As String = "NumFilhosMenor12Meses"
        Public Shared NumFilhos12Meses36Meses As String = "NumFilhos12Meses36Meses"
        Public Shared NumFilhosMaior36Meses As String = "NumFilhosMaior36Meses"
        Public Shared NumFilhosDeficientes As String = "NumFilhosDeficientes"
        Public Shared RegimeMonoparental As String = "RegimeMonoparental"
        ''' <summary>
        ''' The six audit column names close the list in the same order as the schema.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure

End Class
End Namespace
