' Maps one row of the DescontosIRS table onto a SubSonic ActiveRecord, with typed properties that
' read and write named columns through GetColumnValue and SetColumnValue. The table schema is
' built once in code, kept in BaseSchema and registered with the SubSonicProviderVencimentosP
' provider. The constructors, Schema, CreateQuery and the typed column accessors all make sure
' that schema exists before they use it. Nullable columns show up as plain values that fall back
' to 0 or 1 January 1900 when the column is null, and paired HasValue properties expose and
' control the null state. Shared Insert and Update build a record from their arguments and save it
' under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Instances can be serialized. For XML, the XmlAttribute marks write each column as an attribute,
''' and the XmlIgnore marks leave out the HasValue helpers, so a null column and a stored 0 look the
''' same in XML output.
''' </summary>
<System.Serializable()> _
Public Class DescontosIR
    Inherits SubSonic.ActiveRecord(Of DescontosIR)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The schema must exist before SetDefaults fills in column values,
    ''' and MarkNew comes last so that a later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        ' Building the schema first is what lets the default and column-value calls find the
        ' column definitions.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the parameterless
    ''' constructor. When it is True, ForceDefaults is used in place of SetDefaults. In both cases
    ''' the record ends up marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' A thin wrapper so the loading constructors and the parameterless one share one call to the
    ''' base SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by the value of its ID primary key, after building the schema and
    ''' setting defaults. Unlike the new-record constructors, it does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose column columnName equals columnValue. columnName should be one of the
    ''' names in the Columns structure, which match the ColumnName values in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so it can run before any instance exists. It only ensures the schema is built, and
    ''' GetTableSchema skips the build when IsSchemaInitialized is already true.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access. CreateQuery and every typed column property go
    ''' through here, so none of them reads BaseSchema before it has been built.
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
    ''' Adds the columns in a fixed order. The typed column properties further down index
    ''' Schema.Columns by position, from 0 for IDVencimento to 14 for FormulaIRS, so adding,
    ''' removing or reordering a column here must be matched there.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'schema not initialized
            Dim schema As TableSchema.Table = New TableSchema.Table("DescontosIRS", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            ' The table is owned by the dbo schema.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' A nullable Int32, so the IDVencimento property turns a null into 0.
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False

            schema.Columns.Add(colvarIDVencimento)

            Dim colvarIDAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDAbono.ColumnName = "IDAbono"
            colvarIDAbono.DataType = DbType.Int32
            colvarIDAbono.MaxLength = 0
            colvarIDAbono.AutoIncrement = False
            colvarIDAbono.IsNullable = True
            colvarIDAbono.IsPrimaryKey = False
            colvarIDAbono.IsForeignKey = False
            colvarIDAbono.IsReadOnly = False

            schema.Columns.Add(colvarIDAbono)

            Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False

            schema.Columns.Add(colvarIDFuncionario)

            Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDesconto.ColumnName = "Desconto"
            ' Desconto, Acerto and Total are nullable Double columns; their properties turn a null
            ' into 0.
            colvarDesconto.DataType = DbType.Double
            colvarDesconto.MaxLength = 0
            colvarDesconto.AutoIncrement = False
            colvarDesconto.IsNullable = True
            colvarDesconto.IsPrimaryKey = False
            colvarDesconto.IsForeignKey = False
            colvarDesconto.IsReadOnly = False

            schema.Columns.Add(colvarDesconto)

            Dim colvarSoma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSoma.ColumnName = "Soma"
            ' Soma is a single fixed-length ANSI character column, so only one character fits.
            colvarSoma.DataType = DbType.AnsiStringFixedLength
            colvarSoma.MaxLength = 1
            colvarSoma.AutoIncrement = False
            colvarSoma.IsNullable = True
            colvarSoma.IsPrimaryKey = False
            colvarSoma.IsForeignKey = False
            colvarSoma.IsReadOnly = False

            schema.Columns.Add(colvarSoma)

            Dim colvarAcerto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAcerto.ColumnName = "Acerto"
            colvarAcerto.DataType = DbType.Double
            colvarAcerto.MaxLength = 0
            colvarAcerto.AutoIncrement = False
            colvarAcerto.IsNullable = True
            colvarAcerto.IsPrimaryKey = False
            colvarAcerto.IsForeignKey = False
            colvarAcerto.IsReadOnly = False

            schema.Columns.Add(colvarAcerto)

            Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False

            schema.Columns.Add(colvarTotal)

            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is the only key column. It is auto-incremented and not nullable, so the Id
            ' property reads it as a plain Integer and Insert never sets it.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schema.Columns.Add(colvarId)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The three audit date columns are nullable DateTime values; their properties turn a
            ' null into 1 January 1900.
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
            ' CreatedBy, ModifiedBy, DeletedBy and FormulaIRS are ANSI strings capped at 100
            ' characters.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)

            Dim colvarFormulaIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFormulaIRS.ColumnName = "FormulaIRS"
            colvarFormulaIRS.DataType = DbType.AnsiString
            colvarFormulaIRS.MaxLength = 100
            colvarFormulaIRS.AutoIncrement = False
            colvarFormulaIRS.IsNullable = True
            colvarFormulaIRS.IsPrimaryKey = False
            colvarFormulaIRS.IsForeignKey = False
            colvarFormulaIRS.IsReadOnly = False

            schema.Columns.Add(colvarFormulaIRS)

            ' Stored before the provider registration so that Schema returns this same instance
            ' from now on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosIRS", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Starts a SubSonic query against this table. Going through Schema makes sure the schema
    ''' exists before the query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Reads the column as a nullable Integer and returns 0 when it is null, so a stored 0 cannot
    ''' be told apart from null here. Use IDVencimentoHasValue for that.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento As Integer
        Get
            Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            Return If(data.HasValue, data.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: with the column null, IDVencimento returns 0 and this returns False. Setting it to
    ''' True stores 0. Setting True while a value is already there leaves the value alone. Setting
    ''' False writes null.
    ''' </summary>
    <XmlIgnore> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Integer?)(Columns.IDVencimento) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value And Me.GetColumnValue(Of Integer?)(Columns.IDVencimento) Is Nothing Then
                SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 mapping as IDVencimento. IDAbonoHasValue tells a null column from a stored 0.
    ''' </summary>
    <XmlAttribute("IDAbono")> _
    Public Property IDAbono As Integer
        Get
            Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.IDAbono)
            Return If(data.HasValue, data.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDAbono, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column to null. Setting True only writes 0 if the column is
    ''' currently null.
    ''' </summary>
    <XmlIgnore> _
    Public Property IDAbonoHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Integer?)(Columns.IDAbono) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDAbono, Nothing)
            ElseIf value And Me.GetColumnValue(Of Integer?)(Columns.IDAbono) Is Nothing Then
                SetColumnValue(Columns.IDAbono, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null IDFuncionario reads as 0. Check IDFuncionarioHasValue before treating 0 as a real
    ''' identifier.
    ''' </summary>
    <XmlAttribute("IDFuncionario")> _
    Public Property IDFuncionario As Integer
        Get
            Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            Return If(data.HasValue, data.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDFuncionario, value)
        End Set
    End Property

    <XmlIgnore> _
    Public Property IDFuncionarioHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Integer?)(Columns.IDFuncionario) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDFuncionario, Nothing)
            ElseIf value And Me.GetColumnValue(Of Integer?)(Columns.IDFuncionario) Is Nothing Then
                SetColumnValue(Columns.IDFuncionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read as a nullable Double, so a null Desconto comes back as 0 and only DescontoHasValue
    ''' shows whether it was stored.
    ''' </summary>
    <XmlAttribute("Desconto")> _
    Public Property Desconto As Double
        Get
            Dim data As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
            Return If(data.HasValue, data.Value, 0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Desconto, value)
        End Set
    End Property

    <XmlIgnore> _
    Public Property DescontoHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Double?)(Columns.Desconto) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Desconto, Nothing)
            ElseIf value And Me.GetColumnValue(Of Double?)(Columns.Desconto) Is Nothing Then
                SetColumnValue(Columns.Desconto, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Soma has no HasValue companion. A null column comes back as Nothing, and any string set here
    ''' has to fit the one-character column.
    ''' </summary>
    <XmlAttribute("Soma")> _
    Public Property Soma As String
        Get
            Return GetColumnValue(Of String)(Columns.Soma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Soma, value)
        End Set
    End Property

    ''' <summary>
    ''' Acerto follows the same pattern as Desconto: null reads as 0, and AcertoHasValue tells the
    ''' two apart.
    ''' </summary>
    <XmlAttribute("Acerto")> _
    Public Property Acerto As Double
        Get
            Dim data As Double? = GetColumnValue(Of Double?)(Columns.Acerto)
            Return If(data.HasValue, data.Value, 0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Acerto, value)
        End Set
    End Property

    <XmlIgnore> _
    Public Property AcertoHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Double?)(Columns.Acerto) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Acerto, Nothing)
            ElseIf value And Me.GetColumnValue(Of Double?)(Columns.Acerto) Is Nothing Then
                SetColumnValue(Columns.Acerto, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Total reads as 0. Setting TotalHasValue to True on a null column stores 0.
    ''' </summary>
    <XmlAttribute("Total")> _
    Public Property Total As Double
        Get
            Dim data As Double? = GetColumnValue(Of Double?)(Columns.Total)
            Return If(data.HasValue, data.Value, 0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Total, value)
        End Set
    End Property

    <XmlIgnore> _
    Public Property TotalHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Double?)(Columns.Total) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Total, Nothing)
            ElseIf value And Me.GetColumnValue(Of Double?)(Columns.Total) Is Nothing Then
                SetColumnValue(Columns.Total, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read as a non-nullable Integer because the ID column is declared not nullable.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' A null date comes back as 1 January 1900, which is also what CreatedOnHasValue writes when
    ''' set to True on a null column. So a stored 1900-01-01 reads the same as null; check
    ''' CreatedOnHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date
        Get
            Dim data As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            Return If(data.HasValue, data.Value, New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores 1 January 1900, the same date the getter returns for
    ''' null.
    ''' </summary>
    <XmlIgnore> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Me.GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Strings pass through unchanged, so a null CreatedBy reads as Nothing, and values longer than
    ''' 100 characters exceed the column size.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 fallback as CreatedOn. ModifiedOnHasValue distinguishes a real value from
    ''' null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date
        Get
            Dim data As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            Return If(data.HasValue, data.Value, New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Me.GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 fallback as CreatedOn. DeletedOnHasValue tells whether a deletion date is
    ''' actually stored.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As Date
        Get
            Dim data As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            Return If(data.HasValue, data.Value, New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not (Me.GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Me.GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' FormulaIRS is returned as stored, Nothing when null, and is limited to 100 characters by the
    ''' schema.
    ''' </summary>
    <XmlAttribute("FormulaIRS")> _
    Public Property FormulaIRS As String
        Get
            Return GetColumnValue(Of String)(Columns.FormulaIRS)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.FormulaIRS, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Every column except ID is set from the arguments. Because the arguments are non-nullable
    ''' values, no nullable numeric or date column ends up null through this path; for example,
    ''' passing 0 for varIDAbono stores 0, not null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDAbono As Integer, ByVal varIDFuncionario As Integer, ByVal varDesconto As Double, ByVal varSoma As String, ByVal varAcerto As Double, ByVal varTotal As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varFormulaIRS As String)
        Dim item As DescontosIR = New DescontosIR()
        item.IDVencimento = varIDVencimento
        item.IDAbono = varIDAbono
        item.IDFuncionario = varIDFuncionario
        item.Desconto = varDesconto
        item.Soma = varSoma
        item.Acerto = varAcerto
        item.Total = varTotal
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.FormulaIRS = varFormulaIRS
        ' Inside a web request the save is attributed to the request's user name; otherwise it
        ' uses the current thread principal's name. The record is new from its constructor, so
        ' this Save inserts it.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the record in memory from the arguments instead of loading it first. Every column,
    ''' including the audit columns, is therefore overwritten with the values passed in, and a
    ''' column can't be left untouched or set to null.
    ''' </summary>
    Public Shared Sub Update(ByVal varIDVencimento As Integer, ByVal varIDAbono As Integer, ByVal varIDFuncionario As Integer, ByVal varDesconto As Double, ByVal varSoma As String, ByVal varAcerto As Double, ByVal varTotal As Double, ByVal varId As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varFormulaIRS As String)
        Dim item As DescontosIR = New DescontosIR()
        item.IDVencimento = varIDVencimento
        item.IDAbono = varIDAbono
        item.IDFuncionario = varIDFuncionario
        item.Desconto = varDesconto
        item.Soma = varSoma
        item.Acerto = varAcerto
        item.Total = varTotal
        ' The key must be set for Save to identify which existing row to write.
        item.Id = varId
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.FormulaIRS = varFormulaIRS
        ' Clearing IsNew after setting Id makes Save treat this as the existing row identified by
        ' varId instead of inserting a new one.
        item.IsNew = False
        ' Same user-name choice as in Insert: the web request user when an HttpContext exists,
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
    ''' Index 0 matches IDVencimento's position as the first column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDAbonoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3 is Desconto, the fourth column added.
    ''' </summary>
    Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property SomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AcertoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is ID because it is the eighth column added, right after Total.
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
            ' Index 10 is ModifiedOn, added after CreatedOn and CreatedBy.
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

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property FormulaIRSColumn() As TableSchema.TableColumn
        Get
            ' 14 is the last index, FormulaIRS; the schema holds 15 columns.
            Return Schema.Columns(14)
        End Get
    End Property

#End Region
    'no ColumnHeaderString for DescontosIRS

#Region "Columns Struct"

    ''' <summary>
    ''' Column names used by the property accessors and available to LoadByParam callers. Id maps to
    ''' the database name ID. These strings must match the ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDAbono As String = "IDAbono"
        Public Shared IDFuncionario As String = "IDFuncionario"
        Public Shared Desconto As String = "Desconto"
        Public Shared Soma As String = "Soma"
        Public Shared Acerto As String = "Acerto"
        Public Shared Total As String = "Total"
        ''' <summary>
        ''' The database column is spelled ID, while the property is Id.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared FormulaIRS As String = "FormulaIRS"
    End Structure

#End Region

End Class
End Namespace
