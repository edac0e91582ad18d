' Maps one row of the RequisicaoFundosRubricas table onto a SubSonic ActiveRecord object with
' typed properties, and offers static helpers for inserting, updating and building queries. The
' table schema is built once in code. Every constructor and the Schema property pass through
' SetSQLProps, so the column definitions exist before any column value is read or written.
' Nullable database columns are exposed as plain value-typed properties, with a companion HasValue
' property that shows or sets whether the column is null. The static Insert and Update methods
' fill a fresh instance from arguments and save it under the current user's identity name. The
' index-based column accessors rely on the order in which GetTableSchema adds the columns.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Active record for the RequisicaoFundosRubricas table.
''' </summary>
<Serializable()> _
Public Class RequisicaoFundosRubrica
    Inherits ActiveRecord(Of RequisicaoFundosRubrica)

    ''' <summary>
    ''' Default constructor for a brand-new row. It ensures the schema, applies SetDefaults and then
    ''' calls MarkNew, so a later Save is handled as an insert rather than an update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is applied. When it is False, no defaults
    ''' step runs at all, because InitSetDefaults is skipped in both cases. Either way the record is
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
    ''' Thin wrapper so that the default, key and column-value constructors share one defaults call.
    ''' The Boolean constructor deliberately does not go through it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. Defaults are applied first, so any column the
    ''' load does not fill keeps its default. There is no MarkNew call here, so the load decides
    ''' whether the record counts as new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass one of the Columns structure names, for example
    ''' Columns.Fk_Rubrica, so that the name matches the schema's ColumnName exactly.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor and lazily by Schema. Its only job is to make sure the
    ''' table schema has been built and registered before any column access.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazily builds the shared schema on first use. Because of that, static members such as
    ''' CreateQuery and the typed column accessors work even before any instance has been
    ''' constructed.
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
    ''' Builds the column definitions only while IsSchemaInitialized is False, so repeated calls
    ''' from constructors are cheap. The order of the Columns.Add calls below fixes each column's
    ''' index: PK is 0, FK_RequisicaoFundos is 1, and so on up to Activ519Valor at 16. The typed
    ''' column properties depend on those positions.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("RequisicaoFundosRubricas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' Starts from an empty collection so that only the columns added below make up the
            ' table definition.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            ' Primary key, index 0. It is an auto-incrementing non-null Int32, so the database
            ' assigns it on insert. Insert never sets it, and only Update writes it, to identify
            ' the target row.
            Dim colvarPk_RequisicaoFundosRubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPk_RequisicaoFundosRubrica.ColumnName = "PK_RequisicaoFundosRubrica"
            colvarPk_RequisicaoFundosRubrica.DataType = DbType.Int32
            colvarPk_RequisicaoFundosRubrica.MaxLength = 0
            colvarPk_RequisicaoFundosRubrica.AutoIncrement = True
            colvarPk_RequisicaoFundosRubrica.IsNullable = False
            colvarPk_RequisicaoFundosRubrica.IsPrimaryKey = True
            colvarPk_RequisicaoFundosRubrica.IsForeignKey = False
            colvarPk_RequisicaoFundosRubrica.IsReadOnly = False

            schemaTable.Columns.Add(colvarPk_RequisicaoFundosRubrica)

            ' Index 1. It is a nullable Int32 and is flagged IsForeignKey False, so no
            ' related-table behaviour is attached to it here. Null reads back as 0 through
            ' Fk_RequisicaoFundos.
            Dim colvarFk_RequisicaoFundos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_RequisicaoFundos.ColumnName = "FK_RequisicaoFundos"
            colvarFk_RequisicaoFundos.DataType = DbType.Int32
            colvarFk_RequisicaoFundos.MaxLength = 0
            colvarFk_RequisicaoFundos.AutoIncrement = False
            colvarFk_RequisicaoFundos.IsNullable = True
            colvarFk_RequisicaoFundos.IsPrimaryKey = False
            colvarFk_RequisicaoFundos.IsForeignKey = False
            colvarFk_RequisicaoFundos.IsReadOnly = False

            schemaTable.Columns.Add(colvarFk_RequisicaoFundos)

            ' Index 2. It is a nullable Int32 with the same null-to-zero reading as the column
            ' above, exposed through Fk_Rubrica and Fk_RubricaHasValue.
            Dim colvarFk_Rubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Rubrica.ColumnName = "FK_Rubrica"
            colvarFk_Rubrica.DataType = DbType.Int32
            colvarFk_Rubrica.MaxLength = 0
            colvarFk_Rubrica.AutoIncrement = False
            colvarFk_Rubrica.IsNullable = True
            colvarFk_Rubrica.IsPrimaryKey = False
            colvarFk_Rubrica.IsForeignKey = False
            colvarFk_Rubrica.IsReadOnly = False

            schemaTable.Columns.Add(colvarFk_Rubrica)

            ' Index 3. It is a nullable AnsiString limited to 255 characters and is read straight
            ' through as a String, so it can be Nothing.
            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False

            schemaTable.Columns.Add(colvarDescricao)

            ' Indices 4 to 9 are six nullable Double columns defined identically, in the order
            ' 190, 191, 192, 197, 198, 199. Each reads back as 0 when null.
            Dim colvarActiv190Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv190Valor.ColumnName = "Activ190Valor"
            colvarActiv190Valor.DataType = DbType.Double
            colvarActiv190Valor.MaxLength = 0
            colvarActiv190Valor.AutoIncrement = False
            colvarActiv190Valor.IsNullable = True
            colvarActiv190Valor.IsPrimaryKey = False
            colvarActiv190Valor.IsForeignKey = False
            colvarActiv190Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv190Valor)

            Dim colvarActiv191Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv191Valor.ColumnName = "Activ191Valor"
            colvarActiv191Valor.DataType = DbType.Double
            colvarActiv191Valor.MaxLength = 0
            colvarActiv191Valor.AutoIncrement = False
            colvarActiv191Valor.IsNullable = True
            colvarActiv191Valor.IsPrimaryKey = False
            colvarActiv191Valor.IsForeignKey = False
            colvarActiv191Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv191Valor)

            Dim colvarActiv192Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv192Valor.ColumnName = "Activ192Valor"
            colvarActiv192Valor.DataType = DbType.Double
            colvarActiv192Valor.MaxLength = 0
            colvarActiv192Valor.AutoIncrement = False
            colvarActiv192Valor.IsNullable = True
            colvarActiv192Valor.IsPrimaryKey = False
            colvarActiv192Valor.IsForeignKey = False
            colvarActiv192Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv192Valor)

            Dim colvarActiv197Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv197Valor.ColumnName = "Activ197Valor"
            colvarActiv197Valor.DataType = DbType.Double
            colvarActiv197Valor.MaxLength = 0
            colvarActiv197Valor.AutoIncrement = False
            colvarActiv197Valor.IsNullable = True
            colvarActiv197Valor.IsPrimaryKey = False
            colvarActiv197Valor.IsForeignKey = False
            colvarActiv197Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv197Valor)

            Dim colvarActiv198Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv198Valor.ColumnName = "Activ198Valor"
            colvarActiv198Valor.DataType = DbType.Double
            colvarActiv198Valor.MaxLength = 0
            colvarActiv198Valor.AutoIncrement = False
            colvarActiv198Valor.IsNullable = True
            colvarActiv198Valor.IsPrimaryKey = False
            colvarActiv198Valor.IsForeignKey = False
            colvarActiv198Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv198Valor)

            Dim colvarActiv199Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv199Valor.ColumnName = "Activ199Valor"
            colvarActiv199Valor.DataType = DbType.Double
            colvarActiv199Valor.MaxLength = 0
            colvarActiv199Valor.AutoIncrement = False
            colvarActiv199Valor.IsNullable = True
            colvarActiv199Valor.IsPrimaryKey = False
            colvarActiv199Valor.IsForeignKey = False
            colvarActiv199Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv199Valor)

            ' Index 10. It is a nullable DateTime, and its property returns 1900-01-01 when the
            ' column is null.
            Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataPagamento.ColumnName = "DataPagamento"
            colvarDataPagamento.DataType = DbType.DateTime
            colvarDataPagamento.MaxLength = 0
            colvarDataPagamento.AutoIncrement = False
            colvarDataPagamento.IsNullable = True
            colvarDataPagamento.IsPrimaryKey = False
            colvarDataPagamento.IsForeignKey = False
            colvarDataPagamento.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataPagamento)

            ' Indices 11 to 14 are the creation and modification columns: two nullable DateTimes
            ' and two nullable 255-character AnsiStrings, interleaved as On, By, On, By.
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
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarModifiedBy)

            ' Index 15. This Double column is added after the audit columns, so its index is not
            ' contiguous with the other Double columns at 4 to 9.
            Dim colvarActiv957Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv957Valor.ColumnName = "Activ957Valor"
            colvarActiv957Valor.DataType = DbType.Double
            colvarActiv957Valor.MaxLength = 0
            colvarActiv957Valor.AutoIncrement = False
            colvarActiv957Valor.IsNullable = True
            colvarActiv957Valor.IsPrimaryKey = False
            colvarActiv957Valor.IsForeignKey = False
            colvarActiv957Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv957Valor)

            ' Index 16 and the last column. Any column added after it would take index 17 and
            ' would need its own typed accessor and Columns entry.
            Dim colvarActiv519Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActiv519Valor.ColumnName = "Activ519Valor"
            colvarActiv519Valor.DataType = DbType.Double
            colvarActiv519Valor.MaxLength = 0
            colvarActiv519Valor.AutoIncrement = False
            colvarActiv519Valor.IsNullable = True
            colvarActiv519Valor.IsPrimaryKey = False
            colvarActiv519Valor.IsForeignKey = False
            colvarActiv519Valor.IsReadOnly = False

            schemaTable.Columns.Add(colvarActiv519Valor)

            ' This assignment is what Schema returns from then on, and what the base class uses to
            ' resolve column names.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("RequisicaoFundosRubricas", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table. Reading Schema here builds the table definition first,
    ''' if that has not happened yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"
    ''' <summary>
    ''' The key is non-nullable, so this getter reads a plain Integer and has no HasValue companion.
    ''' A new, unsaved record reads whatever SetDefaults left there.
    ''' </summary>
    <XmlAttribute("Pk_RequisicaoFundosRubrica")> _
    Public Property Pk_RequisicaoFundosRubrica() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RequisicaoFundosRubrica)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_RequisicaoFundosRubrica, value)
        End Set
    End Property

    <XmlAttribute("Fk_RequisicaoFundos")> _
    Public Property Fk_RequisicaoFundos() As Integer
        Get
            ' The column is read as a nullable Integer and a null becomes 0. For example, a row
            ' with FK_RequisicaoFundos null returns 0 here, so use Fk_RequisicaoFundosHasValue to
            ' tell null apart from a stored 0.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RequisicaoFundos)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            ' Always stores a concrete Integer. Writing a null back is only possible through the
            ' HasValue setter.
            SetColumnValue(Columns.Fk_RequisicaoFundos, value)
        End Set
    End Property
    ''' <summary>
    ''' Reports or changes nullness without touching a stored value. Setting False writes Nothing,
    ''' which makes the column null. Setting True on a null column writes 0. Setting True when a
    ''' value already exists leaves it unchanged. For example, with the column at 42, setting True
    ''' keeps 42 and setting False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_RequisicaoFundosHasValue() As Boolean
        Get
            ' HasValue is read from the raw nullable column, not from the Fk_RequisicaoFundos
            ' property, which would have turned null into 0.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RequisicaoFundos).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that the True branch can avoid overwriting an
            ' existing number with 0.
            Dim checkExisting As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RequisicaoFundos)
            If Not value Then
                SetColumnValue(Columns.Fk_RequisicaoFundos, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Fk_RequisicaoFundos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Rubrica")> _
    Public Property Fk_Rubrica() As Integer
        Get
            ' Same null-to-zero read as the other foreign key column. Fk_Rubrica returning 0 does
            ' not by itself mean the column holds 0.
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Rubrica, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_RubricaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule: False gives null, True on null gives 0, and True on an existing
            ' value does nothing.
            Dim checkExisting As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica)
            If Not value Then
                SetColumnValue(Columns.Fk_Rubrica, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Fk_Rubrica, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            ' Strings need no HasValue pair: a null column comes back as Nothing, and assigning
            ' Nothing stores null.
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("Activ190Valor")> _
    Public Property Activ190Valor() As Double
        Get
            ' A null Double is returned as 0. In XML serialization this property is emitted as an
            ' attribute, while the XmlIgnore'd HasValue companion is not, so a null column is
            ' written out as 0.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ190Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ190ValorHasValue() As Boolean
        Get
            ' True only when the column holds a number. This includes a stored 0, which the
            ' Activ190Valor getter cannot distinguish from null.
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' If the column already holds, say, 12.5, setting HasValue True keeps 12.5. Only a
            ' null column is filled with 0.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor)
            If Not value Then
                SetColumnValue(Columns.Activ190Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ190Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Activ191Valor")> _
    Public Property Activ191Valor() As Double
        Get
            ' Null is read as 0, following the same pattern as Activ190Valor.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ191Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ191ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True fills 0 only when the column is currently
            ' null.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor)
            If Not value Then
                SetColumnValue(Columns.Activ191Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ191Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Activ192Valor")> _
    Public Property Activ192Valor() As Double
        Get
            ' A null column reads as 0. Check Activ192ValorHasValue before treating 0 as a real
            ' amount.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ192Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ192ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Reads the current nullable value so that an existing amount is preserved when
            ' HasValue is set to True.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor)
            If Not value Then
                SetColumnValue(Columns.Activ192Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ192Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Activ197Valor")> _
    Public Property Activ197Valor() As Double
        Get
            ' A null column reads as 0, the same rule as the other Double columns.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ197Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ197ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same nullness control as the other Double columns: only a null column is filled with
            ' 0 when HasValue is set True.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor)
            If Not value Then
                SetColumnValue(Columns.Activ197Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ197Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Activ198Valor")> _
    Public Property Activ198Valor() As Double
        Get
            ' A null column reads as 0.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ198Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ198ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False writes Nothing. True writes 0 only if no value is stored.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor)
            If Not value Then
                SetColumnValue(Columns.Activ198Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ198Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Activ199Valor")> _
    Public Property Activ199Valor() As Double
        Get
            ' A null column reads as 0.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ199Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ199ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way HasValue rule as the other Double columns.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor)
            If Not value Then
                SetColumnValue(Columns.Activ199Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ199Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataPagamento")> _
    Public Property DataPagamento() As DateTime
        Get
            ' A null date is returned as the 1900-01-01 placeholder rather than DateTime.MinValue.
            ' Callers comparing dates should check DataPagamentoHasValue first.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento)
            Return If(Not columnValue.HasValue, New DateTime(1900, 1, 1), columnValue.Value)
        End Get
        Set(ByVal value As DateTime)
            ' Writes the given DateTime as is. Assigning 1900-01-01 stores that actual date, and
            ' it then reports HasValue True.
            SetColumnValue(Columns.DataPagamento, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DataPagamentoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' For dates, setting HasValue True on a null column stores 1900-01-01 rather than 0,
            ' matching the getter's placeholder. The getter therefore returns the same value
            ' before and after, and only HasValue changes.
            Dim checkExisting As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento)
            If Not value Then
                SetColumnValue(Columns.DataPagamento, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.DataPagamento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null creation date reads as 1900-01-01.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            Return If(Not columnValue.HasValue, New DateTime(1900, 1, 1), columnValue.Value)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same nullness control as DataPagamentoHasValue, including the 1900-01-01 fill when
            ' the column is null.
            Dim checkExisting As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Returned as stored, so it is Nothing when the column is null.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' A null modification date reads as 1900-01-01.
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Return If(Not columnValue.HasValue, New DateTime(1900, 1, 1), columnValue.Value)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False clears the date. True fills 1900-01-01 only when the column is empty.
            Dim checkExisting As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returned as stored, so it can be Nothing.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("Activ957Valor")> _
    Public Property Activ957Valor() As Double
        Get
            ' A null column reads as 0, the same as the other Double columns, even though this
            ' column sits at schema index 15.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ957Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ957ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same nullness control as the other Double columns.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor)
            If Not value Then
                SetColumnValue(Columns.Activ957Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ957Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Activ519Valor")> _
    Public Property Activ519Valor() As Double
        Get
            ' A null column reads as 0.
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor)
            Return If(Not columnValue.HasValue, 0, columnValue.Value)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Activ519Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Activ519ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule. This is the last of the nullable property pairs.
            Dim checkExisting As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor)
            If Not value Then
                SetColumnValue(Columns.Activ519Valor, Nothing)
            ElseIf value And Not checkExisting.HasValue Then
                SetColumnValue(Columns.Activ519Valor, 0)
            End If
        End Set
    End Property

#End Region

    'no foreign key tables defined (0)



#Region "ObjectDataSource support"


    '''<summary>
    '''Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(ByVal varFk_RequisicaoFundos As Integer, ByVal varFk_Rubrica As Integer, ByVal varDescricao As String, ByVal varActiv190Valor As Double, ByVal varActiv191Valor As Double, ByVal varActiv192Valor As Double, ByVal varActiv197Valor As Double, ByVal varActiv198Valor As Double, ByVal varActiv199Valor As Double, ByVal varDataPagamento As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varActiv957Valor As Double, ByVal varActiv519Valor As Double)
        ' Built with the default constructor, so the record is marked new and Save performs an
        ' insert. The primary key is left for the database to assign. Every other column is then
        ' written with a concrete value, so this method cannot insert null into any nullable
        ' column: a 0 or a date argument is stored as given.
        Dim item As New RequisicaoFundosRubrica()

        item.Fk_RequisicaoFundos = varFk_RequisicaoFundos

        item.Fk_Rubrica = varFk_Rubrica

        item.Descricao = varDescricao

        item.Activ190Valor = varActiv190Valor

        item.Activ191Valor = varActiv191Valor

        item.Activ192Valor = varActiv192Valor

        item.Activ197Valor = varActiv197Valor

        item.Activ198Valor = varActiv198Valor

        item.Activ199Valor = varActiv199Valor

        item.DataPagamento = varDataPagamento

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Activ957Valor = varActiv957Valor

        item.Activ519Valor = varActiv519Valor

        ' Inside a web request, the authenticated request user's name is passed to Save. Outside
        ' one, for example in a service or test, the current thread principal's name is used
        ' instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    '''Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(ByVal varPk_RequisicaoFundosRubrica As Integer, ByVal varFk_RequisicaoFundos As Integer, ByVal varFk_Rubrica As Integer, ByVal varDescricao As String, ByVal varActiv190Valor As Double, ByVal varActiv191Valor As Double, ByVal varActiv192Valor As Double, ByVal varActiv197Valor As Double, ByVal varActiv198Valor As Double, ByVal varActiv199Valor As Double, ByVal varDataPagamento As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varActiv957Valor As Double, ByVal varActiv519Valor As Double)
        ' Does not load the existing row. It builds a new instance and overwrites every column,
        ' including the creation fields, with the supplied arguments. Callers must therefore pass
        ' the full current row, not only the changed values.
        Dim item As New RequisicaoFundosRubrica()

        ' The key is what ties this in-memory object to the existing database row that Save will
        ' update.
        item.Pk_RequisicaoFundosRubrica = varPk_RequisicaoFundosRubrica

        item.Fk_RequisicaoFundos = varFk_RequisicaoFundos

        item.Fk_Rubrica = varFk_Rubrica

        item.Descricao = varDescricao

        item.Activ190Valor = varActiv190Valor

        item.Activ191Valor = varActiv191Valor

        item.Activ192Valor = varActiv192Valor

        item.Activ197Valor = varActiv197Valor

        item.Activ198Valor = varActiv198Valor

        item.Activ199Valor = varActiv199Valor

        item.DataPagamento = varDataPagamento

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Activ957Valor = varActiv957Valor

        item.Activ519Valor = varActiv519Valor

        ' Needed because the default constructor marked the item new. Without this line, Save
        ' would attempt an insert, using an explicit value for an auto-increment key, instead of
        ' updating the existing row.
        item.IsNew = False

        ' Same identity choice as Insert: the web request user when there is an HttpContext,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region


#Region "Typed Columns"
    ''' <summary>
    ''' Each accessor returns the schema column at a fixed position. These positions must stay in
    ''' step with the order of the Columns.Add calls in GetTableSchema. Moving an Add call would
    ''' make these properties return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RequisicaoFundosRubricaColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the primary key, because it is the first column added.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RequisicaoFundosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Activ190ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is the first of the six contiguous Double columns.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Activ191ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Activ192ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Activ197ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Activ198ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Activ199ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is DataPagamento, the first DateTime column added.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 11 starts the four audit columns, which run through index 14.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Activ957ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is Activ957Valor, because it was added after the audit columns.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Activ519ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is the last column. Reading Schema here also triggers the schema build if
            ' it has not run yet.
            Return Schema.Columns(16)
        End Get
    End Property
#End Region


#Region "Columns Struct"
    ''' <summary>
    ''' Holds the exact database column names used by GetColumnValue, SetColumnValue and
    ''' LoadByParam. Each string must match the ColumnName set in GetTableSchema, including case, as
    ''' with "PK_" and "FK_".
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        ''' <summary>
        ''' The field name uses Pk_ while the value is PK_RequisicaoFundosRubrica. The value is what
        ''' must match the schema.
        ''' </summary>
        Public Shared Pk_RequisicaoFundosRubrica As String = "PK_RequisicaoFundosRubrica"
        Public Shared Fk_RequisicaoFundos As String = "FK_RequisicaoFundos"
        Public Shared Fk_Rubrica As String = "FK_Rubrica"
        Public Shared Descricao As String = "Descricao"
        Public Shared Activ190Valor As String = "Activ190Valor"
        Public Shared Activ191Valor As String = "Activ191Valor"
        Public Shared Activ192Valor As String = "Activ192Valor"
        Public Shared Activ197Valor As String = "Activ197Valor"
        Public Shared Activ198Valor As String = "Activ198Valor"
        Public Shared Activ199Valor As String = "Activ199Valor"
        Public Shared DataPagamento As String = "DataPagamento"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' These two names complete the set of 17 columns, matching schema indices 15 and 16.
        ''' </summary>
        Public Shared Activ957Valor As String = "Activ957Valor"
        Public Shared Activ519Valor As String = "Activ519Valor"
    End Structure
#End Region
End Class
End Namespace
