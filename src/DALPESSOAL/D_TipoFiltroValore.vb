' Maps one table row to an object through SubSonic's ActiveRecord. A shared table schema is built
' once, registered with the named data provider, and then used by the constructors, queries and
' typed column accessors. Each property reads and writes a column value by the name held in the
' Columns structure. Each nullable value-type column pairs an unwrapped value with a HasValue flag
' that tells a stored value from null. The shared Insert and Update methods fill a fresh instance
' from their arguments and save it under the current web user's name, or the thread principal's
' name outside a web request.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Each persisted property carries XmlAttribute, so an instance serializes as one element whose
''' attributes hold the column values. The HasValue flags are marked XmlIgnore, so a null column is
''' written as its unwrapped value.
''' </summary>
<Serializable()> _
Public Class D_TipoFiltroValore
    Inherits ActiveRecord(Of D_TipoFiltroValore)

#Region " Constructors "

    ''' <summary>
    ''' Creates an unsaved record in a fixed order: the schema first, then the code-side defaults,
    ''' then MarkNew so that a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults runs in place of SetDefaults. With False, neither runs, unlike the
    ''' parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
            SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. Defaults are set before the load, so any
    ''' column the load fills replaces its default. MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName to columnValue. Pass a name from the Columns structure, such as
    ''' Columns.ColunaPos, so it matches a column name in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before defaults are set or a
    ''' row is loaded. It only forwards to GetTableSchema, which does the work once.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region


#Region " Schema and Query Accessor "

    ''' <summary>
    ''' Builds the schema lazily on first access. This lets static callers such as CreateQuery and
    ''' the typed column properties work before any instance exists.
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
    ''' The whole body is guarded by IsSchemaInitialized, so only the first call builds the column
    ''' list and later calls return without work.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table
            ' The table is bound to the named provider. The same provider name is used below when
            ' the finished schema is registered.
            schema = New TableSchema.Table("D_TipoFiltroValores", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_TipoFiltroValor As TableSchema.TableColumn
            ' Columns are added in a fixed order, from the key at position 0 to DeletedBy at
            ' position 13. The typed column properties read Schema.Columns by these positions, so
            ' inserting or reordering a column here shifts all of them.
            colvarPk_TipoFiltroValor = New TableSchema.TableColumn(schema)
            colvarPk_TipoFiltroValor.ColumnName = "PK_TipoFiltroValor"
            colvarPk_TipoFiltroValor.DataType = DbType.Int32
            colvarPk_TipoFiltroValor.MaxLength = 0
            ' AutoIncrement marks the key as generated by the database, so a new record needs no
            ' key value. Insert never sets one.
            colvarPk_TipoFiltroValor.AutoIncrement = True
            colvarPk_TipoFiltroValor.IsNullable = False
            colvarPk_TipoFiltroValor.IsPrimaryKey = True
            colvarPk_TipoFiltroValor.IsForeignKey = False
            colvarPk_TipoFiltroValor.IsReadOnly = False
            schema.Columns.Add(colvarPk_TipoFiltroValor)

            Dim colvarFk_TipoFiltro As TableSchema.TableColumn
            colvarFk_TipoFiltro = New TableSchema.TableColumn(schema)
            colvarFk_TipoFiltro.ColumnName = "FK_TipoFiltro"
            colvarFk_TipoFiltro.DataType = DbType.Int32
            colvarFk_TipoFiltro.MaxLength = 0
            colvarFk_TipoFiltro.AutoIncrement = False
            ' Every column after the key is nullable. This is why each Integer, Boolean and Date
            ' property below comes with a HasValue companion.
            colvarFk_TipoFiltro.IsNullable = True
            colvarFk_TipoFiltro.IsPrimaryKey = False
            colvarFk_TipoFiltro.IsForeignKey = False
            colvarFk_TipoFiltro.IsReadOnly = False
            schema.Columns.Add(colvarFk_TipoFiltro)

            Dim colvarColunaVis As TableSchema.TableColumn
            colvarColunaVis = New TableSchema.TableColumn(schema)
            colvarColunaVis.ColumnName = "ColunaVis"
            colvarColunaVis.DataType = DbType.Boolean
            colvarColunaVis.MaxLength = 0
            colvarColunaVis.AutoIncrement = False
            colvarColunaVis.IsNullable = True
            colvarColunaVis.IsPrimaryKey = False
            colvarColunaVis.IsForeignKey = False
            colvarColunaVis.IsReadOnly = False
            schema.Columns.Add(colvarColunaVis)

            Dim colvarColunaPos As TableSchema.TableColumn
            colvarColunaPos = New TableSchema.TableColumn(schema)
            colvarColunaPos.ColumnName = "ColunaPos"
            colvarColunaPos.DataType = DbType.Int32
            colvarColunaPos.MaxLength = 0
            colvarColunaPos.AutoIncrement = False
            colvarColunaPos.IsNullable = True
            colvarColunaPos.IsPrimaryKey = False
            colvarColunaPos.IsForeignKey = False
            colvarColunaPos.IsReadOnly = False
            schema.Columns.Add(colvarColunaPos)

            Dim colvarColunaCol As TableSchema.TableColumn
            colvarColunaCol = New TableSchema.TableColumn(schema)
            colvarColunaCol.ColumnName = "ColunaCol"
            ' AnsiString describes a non-Unicode text column. Its MaxLength is 100 here, 200 for
            ' ColunaVal and 250 for each of the three audit name columns.
            colvarColunaCol.DataType = DbType.AnsiString
            colvarColunaCol.MaxLength = 100
            colvarColunaCol.AutoIncrement = False
            colvarColunaCol.IsNullable = True
            colvarColunaCol.IsPrimaryKey = False
            colvarColunaCol.IsForeignKey = False
            colvarColunaCol.IsReadOnly = False
            schema.Columns.Add(colvarColunaCol)

            Dim colvarColunaVal As TableSchema.TableColumn
            colvarColunaVal = New TableSchema.TableColumn(schema)
            colvarColunaVal.ColumnName = "ColunaVal"
            colvarColunaVal.DataType = DbType.AnsiString
            colvarColunaVal.MaxLength = 200
            colvarColunaVal.AutoIncrement = False
            colvarColunaVal.IsNullable = True
            colvarColunaVal.IsPrimaryKey = False
            colvarColunaVal.IsForeignKey = False
            colvarColunaVal.IsReadOnly = False
            schema.Columns.Add(colvarColunaVal)

            Dim colvarColunaOp As TableSchema.TableColumn
            colvarColunaOp = New TableSchema.TableColumn(schema)
            colvarColunaOp.ColumnName = "ColunaOp"
            colvarColunaOp.DataType = DbType.Int32
            colvarColunaOp.MaxLength = 0
            colvarColunaOp.AutoIncrement = False
            colvarColunaOp.IsNullable = True
            colvarColunaOp.IsPrimaryKey = False
            colvarColunaOp.IsForeignKey = False
            colvarColunaOp.IsReadOnly = False
            schema.Columns.Add(colvarColunaOp)

            Dim colvarColunaOrd As TableSchema.TableColumn
            colvarColunaOrd = New TableSchema.TableColumn(schema)
            colvarColunaOrd.ColumnName = "ColunaOrd"
            colvarColunaOrd.DataType = DbType.Int32
            colvarColunaOrd.MaxLength = 0
            colvarColunaOrd.AutoIncrement = False
            colvarColunaOrd.IsNullable = True
            colvarColunaOrd.IsPrimaryKey = False
            colvarColunaOrd.IsForeignKey = False
            colvarColunaOrd.IsReadOnly = False
            schema.Columns.Add(colvarColunaOrd)

            Dim colvarCreatedOn As TableSchema.TableColumn
            colvarCreatedOn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn
            colvarCreatedBy = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn
            colvarModifiedOn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn
            colvarModifiedBy = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn
            colvarDeletedOn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn
            colvarDeletedBy = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' Assigning BaseSchema makes the schema visible to the Schema property and the base
            ' class. The provider registration that follows lets the provider find it by the table
            ' name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderFenneZa").AddSchema("D_TipoFiltroValores", schema)
        End If
    End Sub


    ''' <summary>
    ''' Builds a query over this table from the lazily initialised schema, so it can be called
    ''' without constructing a record.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    ''' <summary>
    ''' The key column is declared non-nullable, so it is read straight as Integer with no HasValue
    ''' companion. Update sets it to pick which row to overwrite.
    ''' </summary>
    <XmlAttribute("Pk_TipoFiltroValor")> _
    Public Property Pk_TipoFiltroValor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoFiltroValor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoFiltroValor, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the column as Integer? and unwraps it. Returning Nothing from an Integer property
    ''' yields 0, so a null FK_TipoFiltro and a stored 0 read the same here. Use
    ''' Fk_TipoFiltroHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_TipoFiltro")> _
    Public Property Fk_TipoFiltro() As Integer
        Get
            Dim varFk_TipoFiltro As Integer?
            varFk_TipoFiltro = GetColumnValue(Of Integer?)(Columns.Fk_TipoFiltro)
            If varFk_TipoFiltro Is Nothing Then
                Return Nothing
            Else
                Return varFk_TipoFiltro
            End If

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoFiltro, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether FK_TipoFiltro holds a value. Setting False writes null. Setting True writes
    ''' 0 only when the column is null: a null column becomes 0, while an existing value such as 7
    ''' is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoFiltroHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_TipoFiltro) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoFiltro, Nothing)
            Else
                If value And GetColumnValue(Of Integer?)(Columns.Fk_TipoFiltro) Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoFiltro, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as False, because Nothing converts to False for Boolean. A null and a
    ''' stored False therefore look the same; check ColunaVisHasValue.
    ''' </summary>
    <XmlAttribute("ColunaVis")> _
    Public Property ColunaVis() As Boolean
        Get
            Dim varColunaVis As Boolean?
            varColunaVis = GetColumnValue(Of Boolean?)(Columns.ColunaVis)
            If varColunaVis Is Nothing Then
                Return Nothing
            Else
                Return varColunaVis
            End If

        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ColunaVis, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores False. The ColunaVis getter already reported False for
    ''' null, but afterwards the column is non-null and this flag reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ColunaVisHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.ColunaVis) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ColunaVis, Nothing)
            Else
                If value And GetColumnValue(Of Boolean?)(Columns.ColunaVis) Is Nothing Then
                    SetColumnValue(Columns.ColunaVis, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null ColunaPos reads as 0, by the same Nothing-to-Integer conversion as Fk_TipoFiltro.
    ''' </summary>
    <XmlAttribute("ColunaPos")> _
    Public Property ColunaPos() As Integer
        Get
            Dim varColunaPos As Integer?
            varColunaPos = GetColumnValue(Of Integer?)(Columns.ColunaPos)
            If varColunaPos Is Nothing Then
                Return Nothing
            Else
                Return varColunaPos
            End If

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ColunaPos, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: with ColunaPos null, setting True stores 0. With ColunaPos 3, setting True leaves 3
    ''' in place, and setting False clears it to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ColunaPosHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.ColunaPos) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ColunaPos, Nothing)
            Else
                If value And GetColumnValue(Of Integer?)(Columns.ColunaPos) Is Nothing Then
                    SetColumnValue(Columns.ColunaPos, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' String is a reference type, so the text properties need no HasValue companion and pass the
    ''' column value through unchanged.
    ''' </summary>
    <XmlAttribute("ColunaCol")> _
    Public Property ColunaCol() As String
        Get
            Return GetColumnValue(Of String)(Columns.ColunaCol)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ColunaCol, value)
        End Set
    End Property

    <XmlAttribute("ColunaVal")> _
    Public Property ColunaVal() As String
        Get
            Return GetColumnValue(Of String)(Columns.ColunaVal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ColunaVal, value)
        End Set
    End Property

    ''' <summary>
    ''' A null ColunaOp reads as 0, like the other integer columns, so check ColunaOpHasValue before
    ''' treating 0 as stored.
    ''' </summary>
    <XmlAttribute("ColunaOp")> _
    Public Property ColunaOp() As Integer
        Get
            Dim varColunaOp As Integer?
            varColunaOp = GetColumnValue(Of Integer?)(Columns.ColunaOp)
            If varColunaOp Is Nothing Then
                Return Nothing
            Else
                Return varColunaOp
            End If

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ColunaOp, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ColunaOpHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.ColunaOp) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ColunaOp, Nothing)
            Else
                If value And GetColumnValue(Of Integer?)(Columns.ColunaOp) Is Nothing Then
                    SetColumnValue(Columns.ColunaOp, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null ColunaOrd reads as 0. Setting ColunaOrdHasValue to True on a null column stores that
    ''' 0.
    ''' </summary>
    <XmlAttribute("ColunaOrd")> _
    Public Property ColunaOrd() As Integer
        Get
            Dim varColunaOrd As Integer?
            varColunaOrd = GetColumnValue(Of Integer?)(Columns.ColunaOrd)
            If varColunaOrd Is Nothing Then
                Return Nothing
            Else
                Return varColunaOrd
            End If

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ColunaOrd, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ColunaOrdHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.ColunaOrd) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ColunaOrd, Nothing)
            Else
                If value And GetColumnValue(Of Integer?)(Columns.ColunaOrd) Is Nothing Then
                    SetColumnValue(Columns.ColunaOrd, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as a fixed early date built in the getter, not as Date's default
    ''' value. CreatedOnHasValue is the only way to tell null from a stored date.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim varCreatedOn As Date?
            varCreatedOn = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If varCreatedOn Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return varCreatedOn
            End If

        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores that same fixed early date. The CreatedOn getter's
    ''' result does not change, but the column becomes non-null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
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

    ''' <summary>
    ''' ModifiedOn follows the same null-to-fixed-date rule as CreatedOn, and ModifiedOnHasValue
    ''' tells the two apart.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim varModifiedOn As Date?
            varModifiedOn = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If varModifiedOn Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return varModifiedOn
            End If

        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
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

    ''' <summary>
    ''' DeletedOn follows the same null-to-fixed-date rule, so a row with no deletion date still
    ''' reads a date here. Check DeletedOnHasValue instead.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            Dim varDeletedOn As Date?
            varDeletedOn = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If varDeletedOn Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return varDeletedOn
            End If

        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property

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


#Region " Inserts  "


    ''' <summary>
    ''' Creates and saves a new row from the arguments, leaving the key to the database. Each
    ''' Integer, Boolean and Date parameter is non-nullable, so those columns always get a value and
    ''' are never null. The string columns take whatever is passed, including Nothing.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_TipoFiltro As Integer, ByVal varColunaVis As Boolean, ByVal varColunaPos As Integer, ByVal varColunaCol As String, ByVal varColunaVal As String, ByVal varColunaOp As Integer, ByVal varColunaOrd As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        Dim item As New D_TipoFiltroValore()

        item.Fk_TipoFiltro = varFk_TipoFiltro

        item.ColunaVis = varColunaVis

        item.ColunaPos = varColunaPos

        item.ColunaCol = varColunaCol

        item.ColunaVal = varColunaVal

        item.ColunaOp = varColunaOp

        item.ColunaOrd = varColunaOrd

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Save is given a user name: inside a web request it is the request user's identity name,
        ' otherwise the current thread principal's identity name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region " Updates "


    ''' <summary>
    ''' Overwrites an existing row without reading it first. A fresh instance is filled from every
    ''' argument, so all columns, including the audit columns, are replaced by what is passed. To
    ''' keep a column's current value, pass that value in.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TipoFiltroValor As Integer, ByVal varFk_TipoFiltro As Integer, ByVal varColunaVis As Boolean, ByVal varColunaPos As Integer, ByVal varColunaCol As String, ByVal varColunaVal As String, ByVal varColunaOp As Integer, ByVal varColunaOrd As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        Dim item As New D_TipoFiltroValore()

        item.Pk_TipoFiltroValor = varPk_TipoFiltroValor

        item.Fk_TipoFiltro = varFk_TipoFiltro

        item.ColunaVis = varColunaVis

        item.ColunaPos = varColunaPos

        item.ColunaCol = varColunaCol

        item.ColunaVal = varColunaVal

        item.ColunaOp = varColunaOp

        item.ColunaOrd = varColunaOrd

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clearing IsNew makes Save update the row whose key is varPk_TipoFiltroValor. Without
        ' this line, the fresh instance would be saved as a new row.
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
    ''' Each typed column property indexes Schema.Columns by the order in which GetTableSchema added
    ''' the columns, starting with the key at index 0. These indexes and that list must change
    ''' together.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TipoFiltroValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoFiltroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ColunaVisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ColunaPosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ColunaColColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ColunaValColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ColunaOpColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ColunaOrdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Index 13 is the last column added, so the schema holds 14 columns.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property


#End Region

#Region " Columns Struct "


    ''' <summary>
    ''' Holds the column names as stored in the table. The properties read and write values through
    ''' these names, and they must match the ColumnName values set in GetTableSchema. The key and
    ''' foreign key names are spelled PK_ and FK_ here, while the properties use Pk_ and Fk_.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        Public Shared Pk_TipoFiltroValor As String = "PK_TipoFiltroValor"

        Public Shared Fk_TipoFiltro As String = "FK_TipoFiltro"

        Public Shared ColunaVis As String = "ColunaVis"

        Public Shared ColunaPos As String = "ColunaPos"

        Public Shared ColunaCol As String = "ColunaCol"

        Public Shared ColunaVal As String = "ColunaVal"

        Public Shared ColunaOp As String = "ColunaOp"

        Public Shared ColunaOrd As String = "ColunaOrd"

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
