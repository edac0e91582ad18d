' Maps rows of the dbo VencimentosApagados table onto a SubSonic ActiveRecord, so each instance
' holds one row's sixteen column values. A shared TableSchema describes every column. It is built
' lazily the first time any constructor, the Schema property or CreateQuery runs, through
' SetSQLProps, and is then registered with a named data provider. Typed properties read and write
' values by the names in the Columns structure. They turn database nulls into 0 or a fixed
' sentinel date, and HasValue companions tell a null apart from a stored value. The shared Insert
' and Update routines build a fresh item from their arguments and save it under the current user's
' identity name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosApagados table.
''' </summary>
<Serializable()> _
Public Class VencimentosApagado
    Inherits ActiveRecord(Of VencimentosApagado)

    ''' <summary>
    ''' Constructor for a brand-new row. Every constructor calls SetSQLProps first, so the shared
    ''' schema exists before the base-class calls that follow. Here SetDefaults fills the starting
    ''' values, and MarkNew then flags the item so that a later Save inserts it rather than
    ''' updating.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With
    ''' useDatabaseDefaults True it calls ForceDefaults instead. With False the item gets neither
    ''' kind of default before MarkNew flags it as new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Single wrapper over the base SetDefaults. It is shared by the parameterless constructor and
    ''' by both loading constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. This constructor does not call MarkNew, so
    ''' the new or existing state of the item is left to what LoadByKey sets.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column. Pass one of the Columns structure strings, for example
    ''' Columns.Ano, so that the name agrees with the ColumnName declared in GetTableSchema.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub


    ''' <summary>
    ''' Shared entry point used by every constructor and by the Schema property. It only delegates
    ''' to GetTableSchema, whose initialization guard makes repeated calls do nothing after the
    ''' first build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy accessor. While BaseSchema is still Nothing it triggers the build. This lets
    ''' CreateQuery and the typed column properties use the schema without an instance having been
    ''' constructed first.
    ''' </summary>
    Public Shared ReadOnly Property Schema As TableSchema.Table
        Get
            If (BaseSchema Is Nothing) Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column metadata once for the type, because the IsSchemaInitialized guard skips
    ''' the whole body after that. The order of the Columns.Add calls below fixes each column's
    ''' index, and the typed column properties further down read columns by those positions.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("VencimentosApagados", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPk_VencimentoApagado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The only primary key and the only non-nullable column, at index 0. AutoIncrement
            ' True means the database supplies the value on insert, which is why Insert takes no
            ' key argument.
            colvarPk_VencimentoApagado.ColumnName = "PK_VencimentoApagado"
            colvarPk_VencimentoApagado.DataType = DbType.Int32
            colvarPk_VencimentoApagado.MaxLength = 0
            colvarPk_VencimentoApagado.AutoIncrement = True
            colvarPk_VencimentoApagado.IsNullable = False
            colvarPk_VencimentoApagado.IsPrimaryKey = True
            colvarPk_VencimentoApagado.IsForeignKey = False
            colvarPk_VencimentoApagado.IsReadOnly = False
            tblSchema.Columns.Add(colvarPk_VencimentoApagado)

            ' Index 1. It is a nullable Int32, and IsForeignKey is False here as it is for every
            ' column in this schema, so no related table is described by this metadata.
            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Escola)

            ' Index 2, declared with the same nullable Int32 shape as FK_Escola.
            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Vencimento)

            ' Index 3, again a nullable Int32 with no foreign-key flag.
            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Pessoal)

            ' Ano and Mes, at indexes 4 and 5, are plain nullable Int32 columns. Nothing in this
            ' schema or in the properties limits their range, so a month outside 1 to 12 is stored
            ' exactly as given.
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            tblSchema.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            tblSchema.Columns.Add(colvarMes)

            ' The three totals at indexes 6 to 8 use DbType.Double, which matches the Double
            ' properties. MaxLength stays 0 because a length is declared only for the string
            ' columns.
            Dim colvarTotalAbonos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTotalAbonos.ColumnName = "TotalAbonos"
            colvarTotalAbonos.DataType = DbType.[Double]
            colvarTotalAbonos.MaxLength = 0
            colvarTotalAbonos.AutoIncrement = False
            colvarTotalAbonos.IsNullable = True
            colvarTotalAbonos.IsPrimaryKey = False
            colvarTotalAbonos.IsForeignKey = False
            colvarTotalAbonos.IsReadOnly = False
            tblSchema.Columns.Add(colvarTotalAbonos)

            Dim colvarTotalDescontos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTotalDescontos.ColumnName = "TotalDescontos"
            colvarTotalDescontos.DataType = DbType.[Double]
            colvarTotalDescontos.MaxLength = 0
            colvarTotalDescontos.AutoIncrement = False
            colvarTotalDescontos.IsNullable = True
            colvarTotalDescontos.IsPrimaryKey = False
            colvarTotalDescontos.IsForeignKey = False
            colvarTotalDescontos.IsReadOnly = False
            tblSchema.Columns.Add(colvarTotalDescontos)

            Dim colvarTotalReceber As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTotalReceber.ColumnName = "TotalReceber"
            colvarTotalReceber.DataType = DbType.[Double]
            colvarTotalReceber.MaxLength = 0
            colvarTotalReceber.AutoIncrement = False
            colvarTotalReceber.IsNullable = True
            colvarTotalReceber.IsPrimaryKey = False
            colvarTotalReceber.IsForeignKey = False
            colvarTotalReceber.IsReadOnly = False
            tblSchema.Columns.Add(colvarTotalReceber)

            ' The audit-style columns follow. They are DateTime at indexes 9 and 11, and
            ' AnsiString at indexes 10 and 12.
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

            ' AnsiString declares a non-Unicode string type, and 255 is the declared maximum
            ' length carried in the metadata.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            ' Index 13. It pairs with CreatedByCriacaoVencimento at index 14 in the same way
            ' CreatedOn pairs with CreatedBy, each with its own column.
            Dim colvarDataCriacaoVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDataCriacaoVencimento.ColumnName = "DataCriacaoVencimento"
            colvarDataCriacaoVencimento.DataType = DbType.DateTime
            colvarDataCriacaoVencimento.MaxLength = 0
            colvarDataCriacaoVencimento.AutoIncrement = False
            colvarDataCriacaoVencimento.IsNullable = True
            colvarDataCriacaoVencimento.IsPrimaryKey = False
            colvarDataCriacaoVencimento.IsForeignKey = False
            colvarDataCriacaoVencimento.IsReadOnly = False
            tblSchema.Columns.Add(colvarDataCriacaoVencimento)

            Dim colvarCreatedByCriacaoVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedByCriacaoVencimento.ColumnName = "CreatedByCriacaoVencimento"
            colvarCreatedByCriacaoVencimento.DataType = DbType.AnsiString
            colvarCreatedByCriacaoVencimento.MaxLength = 255
            colvarCreatedByCriacaoVencimento.AutoIncrement = False
            colvarCreatedByCriacaoVencimento.IsNullable = True
            colvarCreatedByCriacaoVencimento.IsPrimaryKey = False
            colvarCreatedByCriacaoVencimento.IsForeignKey = False
            colvarCreatedByCriacaoVencimento.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedByCriacaoVencimento)

            ' The last column, at index 15. An Add appended after this point takes index 16 and
            ' leaves every earlier position, and so every typed column property, unchanged.
            Dim colvarFonteFinanciamento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
            colvarFonteFinanciamento.DataType = DbType.Int32
            colvarFonteFinanciamento.MaxLength = 0
            colvarFonteFinanciamento.AutoIncrement = False
            colvarFonteFinanciamento.IsNullable = True
            colvarFonteFinanciamento.IsPrimaryKey = False
            colvarFonteFinanciamento.IsForeignKey = False
            colvarFonteFinanciamento.IsReadOnly = False
            tblSchema.Columns.Add(colvarFonteFinanciamento)

            ' BaseSchema is what the Schema property tests for Nothing. Once it is set here,
            ' Schema returns this table without rebuilding it.
            BaseSchema = tblSchema
            ' Registers the schema with the provider under the table name, so that lookups by that
            ' name on the provider find these column definitions.
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosApagados", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. Reading Schema first guarantees the schema is
    ''' built even when no instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"

    ''' <summary>
    ''' The primary key, exposed as a non-nullable Integer because the column is never null. Setting
    ''' it does not load anything; Update sets it so that Save targets the existing row with that
    ''' key.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoApagado")>
    Public Property Pk_VencimentoApagado As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoApagado)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_VencimentoApagado, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable column exposed as a plain Integer, so a database null reads as 0. Example: a row
    ''' with FK_Escola null gives Fk_Escola 0 and Fk_EscolaHasValue False, while a row holding 0
    ''' gives 0 and True.
    ''' </summary>
    <XmlAttribute("Fk_Escola")>
    Public Property Fk_Escola As Integer
        Get
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML serialization. Setting it False writes Nothing to the column. Setting it
    ''' True writes 0 only when the column is null and leaves a present value alone, so setting True
    ''' on a row holding 7 keeps 7.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_EscolaHasValue As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
                ' Within this Else branch value is already True, so only the HasValue test decides
                ' whether 0 is written.
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 mapping as Fk_Escola. Because the property is serialized as an XML attribute,
    ''' a null column is written to XML as 0, and reading that XML back stores 0, not null.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")>
    Public Property Fk_Vencimento As Integer
        Get
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag with the same rules: False clears the column to null, and True fills in 0
    ''' only when the column is empty.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_VencimentoHasValue As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Writing any Integer, including 0, stores a non-null value, after which
    ''' Fk_PessoalHasValue reports True.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")>
    Public Property Fk_Pessoal As Integer
        Get
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    ''' <summary>
    ''' Tells a null FK_Pessoal apart from a stored 0, which the Fk_Pessoal getter alone cannot do.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_PessoalHasValue As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Example: on a null column, setting AnoHasValue to True leaves Ano reading
    ''' 0, but AnoHasValue now reports True because an actual 0 was written.
    ''' </summary>
    <XmlAttribute("Ano")>
    Public Property Ano As Integer
        Get
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    ''' <summary>
    ''' Same set rules as the other flags: False stores Nothing, and True stores 0 only if Ano is
    ''' currently null.
    ''' </summary>
    <XmlIgnore()>
    Public Property AnoHasValue As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Since 0 is not a real month, a 0 here can mean a null column or an explicit
    ''' 0 write; MesHasValue separates the two cases.
    ''' </summary>
    <XmlAttribute("Mes")>
    Public Property Mes As Integer
        Get
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting this True on an empty Mes writes 0, which then reads back as a present value.
    ''' </summary>
    <XmlIgnore()>
    Public Property MesHasValue As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Double totals also map null to 0. Because 0 is a legitimate total, TotalAbonosHasValue
    ''' is the only way, through this class, to see that the amount is missing.
    ''' </summary>
    <XmlAttribute("TotalAbonos")>
    Public Property TotalAbonos As Double
        Get
            Dim colValue As Double? = GetColumnValue(Of Double?)(Columns.TotalAbonos)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Double)
            SetColumnValue(Columns.TotalAbonos, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears TotalAbonos to null, and True writes 0 only when no amount is stored.
    ''' </summary>
    <XmlIgnore()>
    Public Property TotalAbonosHasValue As Boolean
        Get
            If Not GetColumnValue(Of Double?)(Columns.TotalAbonos) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Double? = GetColumnValue(Of Double?)(Columns.TotalAbonos)
            If Not value Then
                SetColumnValue(Columns.TotalAbonos, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.TotalAbonos, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently; this class enforces no relation between TotalDescontos, TotalAbonos
    ''' and TotalReceber.
    ''' </summary>
    <XmlAttribute("TotalDescontos")>
    Public Property TotalDescontos As Double
        Get
            Dim colValue As Double? = GetColumnValue(Of Double?)(Columns.TotalDescontos)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Double)
            SetColumnValue(Columns.TotalDescontos, value)
        End Set
    End Property
    ''' <summary>
    ''' Same flag behaviour: True fills in 0 for a missing discount total and leaves an existing
    ''' amount unchanged.
    ''' </summary>
    <XmlIgnore()>
    Public Property TotalDescontosHasValue As Boolean
        Get
            If Not GetColumnValue(Of Double?)(Columns.TotalDescontos) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Double? = GetColumnValue(Of Double?)(Columns.TotalDescontos)
            If Not value Then
                SetColumnValue(Columns.TotalDescontos, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.TotalDescontos, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read and written exactly as stored. The class computes nothing from TotalAbonos and
    ''' TotalDescontos, so any consistency among the totals is up to the caller.
    ''' </summary>
    <XmlAttribute("TotalReceber")>
    Public Property TotalReceber As Double
        Get
            Dim colValue As Double? = GetColumnValue(Of Double?)(Columns.TotalReceber)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Double)
            SetColumnValue(Columns.TotalReceber, value)
        End Set
    End Property
    ''' <summary>
    ''' Distinguishes a null TotalReceber from a stored 0, which both read as 0 through
    ''' TotalReceber.
    ''' </summary>
    <XmlIgnore()>
    Public Property TotalReceberHasValue As Boolean
        Get
            If Not GetColumnValue(Of Double?)(Columns.TotalReceber) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Double? = GetColumnValue(Of Double?)(Columns.TotalReceber)
            If Not value Then
                SetColumnValue(Columns.TotalReceber, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.TotalReceber, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as a fixed sentinel DateTime built in the getter. Comparing against
    ''' that sentinel, or checking CreatedOnHasValue, is how callers detect a missing date.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not colValue.HasValue Then Return New DateTime(1900, 1, 1)
            Return colValue.Value
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting this True on a null column stores that same sentinel. Afterwards the getter returns
    ''' an identical value, but the flag now reports a stored date.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion, and the getter returns whatever GetColumnValue
    ''' yields with no null-to-default mapping, unlike the numeric and date properties.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same sentinel mapping as CreatedOn: a null ModifiedOn reads as the fixed sentinel DateTime.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not colValue.HasValue Then Return New DateTime(1900, 1, 1)
            Return colValue.Value
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears ModifiedOn to null. True on an empty column writes the sentinel, which then
    ''' counts as a stored value.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passed straight through with no default mapping, like CreatedBy.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A null DataCriacaoVencimento reads as the same fixed sentinel DateTime used by CreatedOn and
    ''' ModifiedOn.
    ''' </summary>
    <XmlAttribute("DataCriacaoVencimento")>
    Public Property DataCriacaoVencimento As DateTime
        Get
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCriacaoVencimento)
            If Not colValue.HasValue Then Return New DateTime(1900, 1, 1)
            Return colValue.Value
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataCriacaoVencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Follows the same set rules as the other date flags, writing the sentinel only when the
    ''' column is empty.
    ''' </summary>
    <XmlIgnore()>
    Public Property DataCriacaoVencimentoHasValue As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCriacaoVencimento) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCriacaoVencimento)
            If Not value Then
                SetColumnValue(Columns.DataCriacaoVencimento, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.DataCriacaoVencimento, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passed straight through. A null column gets no default mapping here, just as with the other
    ''' two string properties.
    ''' </summary>
    <XmlAttribute("CreatedByCriacaoVencimento")>
    Public Property CreatedByCriacaoVencimento As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedByCriacaoVencimento)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedByCriacaoVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, like the other Integer columns.
    ''' </summary>
    <XmlAttribute("FonteFinanciamento")>
    Public Property FonteFinanciamento As Integer
        Get
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.FonteFinanciamento)
            If Not colValue.HasValue Then Return 0
            Return colValue.Value
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.FonteFinanciamento, value)
        End Set
    End Property
    ''' <summary>
    ''' The last flag in the class, with the same rules: False stores Nothing, and True stores 0
    ''' only when FonteFinanciamento is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property FonteFinanciamentoHasValue As Boolean
        Get
            If Not GetColumnValue(Of Integer?)(Columns.FonteFinanciamento) Is Nothing Then Return True
            Return False
        End Get
        Set(value As Boolean)
            Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.FonteFinanciamento)
            If Not value Then
                SetColumnValue(Columns.FonteFinanciamento, Nothing)
            Else
                If value And Not colValue.HasValue Then
                    SetColumnValue(Columns.FonteFinanciamento, 0)
                End If
            End If
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Inserts one row in a single call. The parameterless constructor applies defaults and marks
    ''' the item new, each argument is copied onto its property, and then Save runs. Because every
    ''' numeric and date parameter is non-nullable, none of those columns can be left null this way;
    ''' only the three strings can carry Nothing. The key is generated by the database, so it is not
    ''' a parameter.
    ''' </summary>
    Public Shared Sub Insert(varFk_Escola As Integer, varFk_Vencimento As Integer, varFk_Pessoal As Integer, varAno As Integer, varMes As Integer, varTotalAbonos As Double, varTotalDescontos As Double, varTotalReceber As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDataCriacaoVencimento As DateTime, varCreatedByCriacaoVencimento As String, varFonteFinanciamento As Integer)
        Dim item As New VencimentosApagado
        item.Fk_Escola = varFk_Escola
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_Pessoal = varFk_Pessoal
        item.Ano = varAno
        item.Mes = varMes
        item.TotalAbonos = varTotalAbonos
        item.TotalDescontos = varTotalDescontos
        item.TotalReceber = varTotalReceber
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DataCriacaoVencimento = varDataCriacaoVencimento
        item.CreatedByCriacaoVencimento = varCreatedByCriacaoVencimento
        item.FonteFinanciamento = varFonteFinanciamento
        ' Inside a web request the user name comes from HttpContext. Otherwise the thread
        ' principal's identity name is used, for example in a batch job or a test. Either name is
        ' passed to Save as the acting user.
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes to an existing row identified by varPk_VencimentoApagado without loading it first, so
    ''' the row's current database values are never read. Every column value comes from the
    ''' arguments, and the parameter list mirrors Insert with the key added in front.
    ''' </summary>
    Public Shared Sub Update(varPk_VencimentoApagado As Integer, varFk_Escola As Integer, varFk_Vencimento As Integer, varFk_Pessoal As Integer, varAno As Integer, varMes As Integer, varTotalAbonos As Double, varTotalDescontos As Double, varTotalReceber As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDataCriacaoVencimento As DateTime, varCreatedByCriacaoVencimento As String, varFonteFinanciamento As Integer)
        Dim item As New VencimentosApagado
        item.Pk_VencimentoApagado = varPk_VencimentoApagado
        item.Fk_Escola = varFk_Escola
        item.Fk_Vencimento = varFk_Vencimento
        item.Fk_Pessoal = varFk_Pessoal
        item.Ano = varAno
        item.Mes = varMes
        item.TotalAbonos = varTotalAbonos
        item.TotalDescontos = varTotalDescontos
        item.TotalReceber = varTotalReceber
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DataCriacaoVencimento = varDataCriacaoVencimento
        item.CreatedByCriacaoVencimento = varCreatedByCriacaoVencimento
        item.FonteFinanciamento = varFonteFinanciamento
        ' The constructor called MarkNew, so without this line Save would try to insert. Clearing
        ' IsNew makes Save treat the item as the existing row with the assigned key.
        item.IsNew = False
        ' Chooses the user name for Save in the same way as Insert: HttpContext when a request is
        ' active, otherwise the thread principal.
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"

    ''' <summary>
    ''' The typed column accessors return Schema.Columns by position. Index 0 must therefore remain
    ''' the first column added in GetTableSchema, and reading Schema builds the schema on demand.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoApagadoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property TotalAbonosColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property TotalDescontosColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property TotalReceberColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
        Get
            ' Index 10 is CreatedBy because it is the eleventh Add call in GetTableSchema.
            ' Swapping two Add calls would make this property return the other column without any
            ' error.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DataCriacaoVencimentoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByCriacaoVencimentoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property FonteFinanciamentoColumn As TableSchema.TableColumn
        Get
            ' The highest index, 15, which matches the sixteenth and last column added.
            Return Schema.Columns(15)
        End Get
    End Property


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names as strings, used by every property getter and setter and accepted by the
    ''' column-and-value constructor. Each value must equal the ColumnName given in GetTableSchema,
    ''' as with the Pk_VencimentoApagado entry, whose text uses an uppercase prefix that the field
    ''' name does not.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer

        Public Shared Pk_VencimentoApagado As String = "PK_VencimentoApagado"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared TotalAbonos As String = "TotalAbonos"
        Public Shared TotalDescontos As String = "TotalDescontos"
        Public Shared TotalReceber As String = "TotalReceber"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DataCriacaoVencimento As String = "DataCriacaoVencimento"
        Public Shared CreatedByCriacaoVencimento As String = "CreatedByCriacaoVencimento"
        Public Shared FonteFinanciamento As String = "FonteFinanciamento"
    End Structure
#End Region

End Class
End Namespace
