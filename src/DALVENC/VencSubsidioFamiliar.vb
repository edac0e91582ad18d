' Maps one row of the dbo VencSubsidioFamiliar table, reached through the
' SubSonicProviderVencimentosP data provider, onto a SubSonic ActiveRecord object. The column list
' is built once into a shared schema, and the constructors, the Schema and typed column accessors
' and CreateQuery all read from it. GetTableSchema must therefore run before any column lookup,
' and SetSQLProps and Schema make sure it does. Each property reads or writes its column through
' the base class, using the name kept in the Columns structure. Nullable numbers read as 0 and
' nullable dates read as a fixed 1900 date, with a HasValue companion that tells a null apart from
' a stored value. The shared Insert and Update methods fill a fresh instance from their arguments
' and save it under the name of the current web or thread user.
Imports SubSonic
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

''' <summary>
''' The Serializable attribute allows binary serialization of instances. For XML serialization, each
''' column property is written as an attribute named after its column, and every HasValue flag is
''' left out through XmlIgnore.
''' </summary>
<Serializable()> _
Public Class VencSubsidioFamiliar
    Inherits ActiveRecord(Of VencSubsidioFamiliar)

    ''' <summary>
    ''' Builds a new, unsaved record. SetSQLProps runs first so that the shared schema exists before
    ''' the base class applies defaults through SetDefaults. MarkNew then flags the record so that a
    ''' later Save inserts it instead of updating.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, the base class ForceDefaults call supplies the starting
    ''' values. When it is False, no defaults are applied at all, because SetDefaults is not called
    ''' on this path. Either way the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    ''' <summary>
    ''' Wrapper that lets the parameterless, key and column constructors share the same default step
    ''' through one private call.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first and then loads the row whose primary key, the ID column, equals
    ''' keyID. Values read from the database therefore replace the defaults. Unlike the first two
    ''' constructors, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Works like the key constructor but loads by any column. columnName is expected to be one of
    ''' the names in the Columns structure. For example, Columns.IDFuncionario with the value 42
    ''' asks for a row whose IDFuncionario is 42.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point that ensures the table schema exists. It can be called any number of
    ''' times, because GetTableSchema skips its body once the schema has been initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access. Shared helpers such as CreateQuery and the typed
    ''' column properties therefore work even before any instance has been constructed.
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
    ''' Declares eighteen columns in a fixed order: ID, IDVencimento, IDFuncionario, AnoCivil, Mes,
    ''' Escalao, Menor12Meses, Maior12Meses, Montante, ValorFixo, ValorFixoR, NFilhosDeficientes,
    ''' then the Created, Modified and Deleted On/By pairs. The position of each Add call is the
    ''' index that the typed column properties use. Inserting or reordering a column here shifts
    ''' every index below.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The guard stops the schema from being rebuilt and registered again with the provider on
        ' later calls.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("VencSubsidioFamiliar", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' The table is bound to the SubSonicProviderVencimentosP provider. The same provider
            ' name is used when the schema is registered at the end of this block, so the two
            ' names must change together.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarId As New TableSchema.TableColumn(schemaTable)
            ' ID is the only primary key, the only auto-increment column and the only non-nullable
            ' column. Because the database assigns its value, Insert never sets Id.
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schemaTable.Columns.Add(colvarId)

            Dim colvarIDVencimento As New TableSchema.TableColumn(schemaTable)
            ' The remaining columns are all nullable. Integer columns such as this one use
            ' DbType.Int32 with MaxLength 0, since a length applies only to text.
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False

            schemaTable.Columns.Add(colvarIDVencimento)

            Dim colvarIDFuncionario As New TableSchema.TableColumn(schemaTable)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False

            schemaTable.Columns.Add(colvarIDFuncionario)

            Dim colvarAnoCivil As New TableSchema.TableColumn(schemaTable)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False

            schemaTable.Columns.Add(colvarAnoCivil)

            Dim colvarMes As New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False

            schemaTable.Columns.Add(colvarMes)

            Dim colvarEscalao As New TableSchema.TableColumn(schemaTable)
            colvarEscalao.ColumnName = "Escalao"
            ' Escalao is the one short text column: a non-Unicode AnsiString limited to 10
            ' characters.
            colvarEscalao.DataType = DbType.AnsiString
            colvarEscalao.MaxLength = 10
            colvarEscalao.AutoIncrement = False
            colvarEscalao.IsNullable = True
            colvarEscalao.IsPrimaryKey = False
            colvarEscalao.IsForeignKey = False
            colvarEscalao.IsReadOnly = False

            schemaTable.Columns.Add(colvarEscalao)

            Dim colvarMenor12Meses As New TableSchema.TableColumn(schemaTable)
            colvarMenor12Meses.ColumnName = "Menor12Meses"
            colvarMenor12Meses.DataType = DbType.Int32
            colvarMenor12Meses.MaxLength = 0
            colvarMenor12Meses.AutoIncrement = False
            colvarMenor12Meses.IsNullable = True
            colvarMenor12Meses.IsPrimaryKey = False
            colvarMenor12Meses.IsForeignKey = False
            colvarMenor12Meses.IsReadOnly = False

            schemaTable.Columns.Add(colvarMenor12Meses)

            Dim colvarMaior12Meses As New TableSchema.TableColumn(schemaTable)
            colvarMaior12Meses.ColumnName = "Maior12Meses"
            colvarMaior12Meses.DataType = DbType.Int32
            colvarMaior12Meses.MaxLength = 0
            colvarMaior12Meses.AutoIncrement = False
            colvarMaior12Meses.IsNullable = True
            colvarMaior12Meses.IsPrimaryKey = False
            colvarMaior12Meses.IsForeignKey = False
            colvarMaior12Meses.IsReadOnly = False

            schemaTable.Columns.Add(colvarMaior12Meses)

            Dim colvarMontante As New TableSchema.TableColumn(schemaTable)
            colvarMontante.ColumnName = "Montante"
            ' Montante, ValorFixo and ValorFixoR are stored as Double, so amounts follow binary
            ' floating-point rounding. For example, 0.1 + 0.2 does not equal 0.3 exactly, so
            ' compare totals with a tolerance.
            colvarMontante.DataType = DbType.Double
            colvarMontante.MaxLength = 0
            colvarMontante.AutoIncrement = False
            colvarMontante.IsNullable = True
            colvarMontante.IsPrimaryKey = False
            colvarMontante.IsForeignKey = False
            colvarMontante.IsReadOnly = False

            schemaTable.Columns.Add(colvarMontante)

            Dim colvarValorFixo As New TableSchema.TableColumn(schemaTable)
            colvarValorFixo.ColumnName = "ValorFixo"
            colvarValorFixo.DataType = DbType.Double
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False

            schemaTable.Columns.Add(colvarValorFixo)

            Dim colvarValorFixoR As New TableSchema.TableColumn(schemaTable)
            colvarValorFixoR.ColumnName = "ValorFixoR"
            colvarValorFixoR.DataType = DbType.Double
            colvarValorFixoR.MaxLength = 0
            colvarValorFixoR.AutoIncrement = False
            colvarValorFixoR.IsNullable = True
            colvarValorFixoR.IsPrimaryKey = False
            colvarValorFixoR.IsForeignKey = False
            colvarValorFixoR.IsReadOnly = False

            schemaTable.Columns.Add(colvarValorFixoR)

            Dim colvarNFilhosDeficientes As New TableSchema.TableColumn(schemaTable)
            colvarNFilhosDeficientes.ColumnName = "NFilhosDeficientes"
            colvarNFilhosDeficientes.DataType = DbType.Int32
            colvarNFilhosDeficientes.MaxLength = 0
            colvarNFilhosDeficientes.AutoIncrement = False
            colvarNFilhosDeficientes.IsNullable = True
            colvarNFilhosDeficientes.IsPrimaryKey = False
            colvarNFilhosDeficientes.IsForeignKey = False
            colvarNFilhosDeficientes.IsReadOnly = False

            schemaTable.Columns.Add(colvarNFilhosDeficientes)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The six audit columns are plain nullable columns in this schema. The On columns are
            ' DateTime, and the By columns are AnsiString with a maximum of 100 characters.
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
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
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
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarDeletedBy)

            ' Schema tests BaseSchema for Nothing. Once it is assigned here, Schema returns it
            ' directly and no longer calls SetSQLProps.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencSubsidioFamiliar", schemaTable)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a fresh SubSonic Query over this table on every call. Because it goes through
    ''' Schema, it also triggers the schema build if that has not happened yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' ID is read as a plain Integer with no null mapping, and it has no HasValue companion, since
    ''' the schema declares it non-nullable.
    ''' </summary>
    <XmlAttribute("Id")>
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            ' Assigning Id is how Update points a detached instance at an existing row.
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable integer columns are read as Nullable(Of Integer) and map null to 0. A result of 0
    ''' therefore cannot tell a stored 0 from a missing value. For example, a null IDVencimento
    ''' reads as 0 while IDVencimentoHasValue reads False.
    ''' </summary>
    <XmlAttribute("IDVencimento")>
    Public Property IDVencimento() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter always stores a concrete number. The only way to store null is to set
            ' IDVencimentoHasValue to False.
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes null. Setting True writes 0 only when the column is currently null and
    ''' leaves an existing value alone. For example, with IDVencimento at 7, True keeps 7; with
    ''' null, it becomes 0.
    ''' </summary>
    <XmlIgnore()>
    Public Property IDVencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rule as IDVencimento: null reads as 0, and IDFuncionarioHasValue separates
    ''' a stored 0 from null.
    ''' </summary>
    <XmlAttribute("IDFuncionario")>
    Public Property IDFuncionario() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDFuncionario, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears IDFuncionario to null. Setting True fills a null with 0 and keeps any
    ''' existing value.
    ''' </summary>
    <XmlIgnore()>
    Public Property IDFuncionarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
            If Not value Then
                SetColumnValue(Columns.IDFuncionario, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.IDFuncionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Use AnoCivilHasValue when a stored 0 and a missing value must be treated
    ''' differently.
    ''' </summary>
    <XmlAttribute("AnoCivil")>
    Public Property AnoCivil() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null AnoCivil stores 0, which the getter then returns with HasValue True.
    ''' </summary>
    <XmlIgnore()>
    Public Property AnoCivilHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If Not value Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, the same as for the other nullable integers. MesHasValue reports whether a
    ''' value is actually stored.
    ''' </summary>
    <XmlAttribute("Mes")>
    Public Property Mes() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes null; setting True writes 0 only when Mes is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property MesHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns pass straight through GetColumnValue with no substitution here. None of them
    ''' has a HasValue companion, so callers handle Nothing themselves.
    ''' </summary>
    <XmlAttribute("Escalao")>
    Public Property Escalao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Escalao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Escalao, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Menor12MesesHasValue tells a stored 0 from null.
    ''' </summary>
    <XmlAttribute("Menor12Meses")>
    Public Property Menor12Meses() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Menor12Meses)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Menor12Meses, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column. Setting True fills a null with 0 and keeps any existing
    ''' count.
    ''' </summary>
    <XmlIgnore()>
    Public Property Menor12MesesHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Menor12Meses).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Menor12Meses)
            If Not value Then
                SetColumnValue(Columns.Menor12Meses, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.Menor12Meses, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Maior12MesesHasValue tells a stored 0 from null.
    ''' </summary>
    <XmlAttribute("Maior12Meses")>
    Public Property Maior12Meses() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Maior12Meses)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Maior12Meses, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same set rules as Menor12MesesHasValue: False writes null, and True writes 0
    ''' only over a null.
    ''' </summary>
    <XmlIgnore()>
    Public Property Maior12MesesHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Maior12Meses).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Maior12Meses)
            If Not value Then
                SetColumnValue(Columns.Maior12Meses, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.Maior12Meses, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double columns follow the integer rule. Null reads as 0.0, and MontanteHasValue tells a
    ''' stored 0.0 from no value.
    ''' </summary>
    <XmlAttribute("Montante")>
    Public Property Montante() As Double
        Get
            Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Montante)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Montante, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears Montante. Setting True writes 0 only if Montante is null, so an
    ''' existing amount such as 125.5 is kept.
    ''' </summary>
    <XmlIgnore()>
    Public Property MontanteHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Montante).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Montante)
            If Not value Then
                SetColumnValue(Columns.Montante, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.Montante, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0. Check ValorFixoHasValue when zero and missing mean different things.
    ''' </summary>
    <XmlAttribute("ValorFixo")>
    Public Property ValorFixo() As Double
        Get
            Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixo, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ValorFixoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
            If Not value Then
                SetColumnValue(Columns.ValorFixo, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.ValorFixo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0.0. ValorFixoRHasValue reports whether a value is actually stored.
    ''' </summary>
    <XmlAttribute("ValorFixoR")>
    Public Property ValorFixoR() As Double
        Get
            Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFixoR, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes null; setting True writes 0 only when ValorFixoR is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property ValorFixoRHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
            If Not value Then
                SetColumnValue(Columns.ValorFixoR, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.ValorFixoR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, so a null count and a stored 0 look the same through this getter.
    ''' </summary>
    <XmlAttribute("NFilhosDeficientes")>
    Public Property NFilhosDeficientes() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NFilhosDeficientes)
            If Not temp.HasValue Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NFilhosDeficientes, value)
        End Set
    End Property

    ''' <summary>
    ''' NFilhosDeficientesHasValue is the only way to tell a stored 0 from null, and the only way to
    ''' write null back.
    ''' </summary>
    <XmlIgnore()>
    Public Property NFilhosDeficientesHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NFilhosDeficientes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NFilhosDeficientes)
            If Not value Then
                SetColumnValue(Columns.NFilhosDeficientes, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.NFilhosDeficientes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null dates read as the fixed 1900 date built here, not as Date.MinValue. A returned 1900
    ''' date may therefore mean no value; CreatedOnHasValue tells which case applies.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As Date
        Get
            Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not temp.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                ' Setting True on a null column writes that same 1900 date. The getter then
                ' returns it, and CreatedOnHasValue reads True.
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' No default is substituted, so this returns whatever GetColumnValue gives for the column.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as the fixed 1900 date. Use ModifiedOnHasValue to tell that placeholder from a
    ''' stored date.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As Date
        Get
            Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not temp.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears ModifiedOn; True writes the 1900 date only when ModifiedOn is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as the fixed 1900 date. DeletedOnHasValue is what reports whether a DeletedOn
    ''' value is present.
    ''' </summary>
    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn() As Date
        Get
            Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not temp.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes null; True writes the 1900 date only over a null DeletedOn.
    ''' </summary>
    <XmlIgnore()>
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not tempVal.HasValue Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")>
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region


    '------------------------------------------------------------------------------/
    ' INSERT WITHOUT PRIMARY KEY METHODS
    '------------------------------------------------------------------------------/

    Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varEscalao As String, ByVal varMenor12Meses As Integer, ByVal varMaior12Meses As Integer, ByVal varMontante As Double, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varNFilhosDeficientes As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        ' The parameterless constructor marks the instance new, so Save inserts, and Id is left
        ' for the database to assign. Every argument is written as a concrete value, overwriting
        ' the defaults. As a result, no nullable column ends up null: passing 0 stores 0, and
        ' passing the 1900 date stores that date.
        Dim item As New VencSubsidioFamiliar()

        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.Escalao = varEscalao

        item.Menor12Meses = varMenor12Meses

        item.Maior12Meses = varMaior12Meses

        item.Montante = varMontante

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.NFilhosDeficientes = varNFilhosDeficientes

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Save receives the user name of the current web request when one exists. Otherwise it
        ' gets the thread principal's name, so code running outside a request, such as a
        ' background job, records Thread.CurrentPrincipal.Identity.Name.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub


    '------------------------------------------------------------------------------/
    ' UPDATE METHODS
    '------------------------------------------------------------------------------/

    Public Shared Sub Update(ByVal varId As Integer, ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varEscalao As String, ByVal varMenor12Meses As Integer, ByVal varMaior12Meses As Integer, ByVal varMontante As Double, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varNFilhosDeficientes As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        ' Builds a detached instance instead of loading the row, so nothing is read before the
        ' write. Every property, including the audit columns, is assigned from the arguments.
        ' Callers must therefore pass the current values of columns they do not mean to change.
        Dim item As New VencSubsidioFamiliar()

        ' varId selects the row that the update applies to.
        item.Id = varId

        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.Escalao = varEscalao

        item.Menor12Meses = varMenor12Meses

        item.Maior12Meses = varMaior12Meses

        item.Montante = varMontante

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.NFilhosDeficientes = varNFilhosDeficientes

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' IsNew set to False is what makes Save update rather than insert. Without it, the MarkNew
        ' call in the parameterless constructor would make Save insert a new row.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column accessor returns a schema column by position, matching the Add order in
    ''' GetTableSchema: 0 is ID, 1 is IDVencimento, and so on up to 17 for DeletedBy. Each call goes
    ''' through Schema, so the schema is built on first use.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is Escalao because it is the sixth column added in GetTableSchema.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Menor12MesesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Maior12MesesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property MontanteColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is Montante, the first of the three Double columns, which take indexes 8 to
            ' 10.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property NFilhosDeficientesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 12 to 17 are the audit columns, in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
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
            ' DeletedBy is the last column at index 17. A column added after it in GetTableSchema
            ' would take index 18 and need its own accessor here.
            Return Schema.Columns(17)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names used by every property getter and setter and by the constructor that
    ''' loads by column. Each name must match the ColumnName given in GetTableSchema exactly. For
    ''' example, the Id entry is "ID" even though the property is spelled Id.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and x fills that
        ''' need, since all the names below are Shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are Shared fields rather than Const, so their values are looked up each time a
        ''' property runs. Reassigning one would redirect every property that uses it.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDFuncionario As String = "IDFuncionario"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared Mes As String = "Mes"
        Public Shared Escalao As String = "Escalao"
        Public Shared Menor12Meses As String = "Menor12Meses"
        Public Shared Maior12Meses As String = "Maior12Meses"
        Public Shared Montante As String = "Montante"
        Public Shared ValorFixo As String = "ValorFixo"
        Public Shared ValorFixoR As String = "ValorFixoR"
        Public Shared NFilhosDeficientes As String = "NFilhosDeficientes"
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
