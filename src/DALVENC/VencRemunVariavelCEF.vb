' Maps one row of the dbo table VencRemunVariavelCEF to a SubSonic ActiveRecord object, reached
' through the data provider named "SubSonicProviderVencimentosP". Every constructor first calls
' SetSQLProps, which builds the column schema once and registers it with the provider. The Schema
' property, CreateQuery and the typed column accessors all depend on that schema. The instance
' properties read and write values through GetColumnValue and SetColumnValue, keyed by the names
' in the Columns structure, and each nullable column is shown as a plain value plus a HasValue
' flag. The shared Insert and Update methods build an object from a full set of column values and
' save it under the name of the current web user, or of the thread principal when there is no web
' request.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' ActiveRecord class for the VencRemunVariavelCEF table.
''' </summary>
<Serializable()> _
Public Class VencRemunVariavelCEF
    Inherits ActiveRecord(Of VencRemunVariavelCEF)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record. The schema must exist before SetDefaults runs, because the defaults
    ''' are applied per column. MarkNew comes last, so a later Save inserts a row rather than
    ''' updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
    ''' useDatabaseDefaults is True it calls ForceDefaults instead; when it is False the columns are
    ''' left unset. In both cases the record is marked new, so Save inserts.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' A private wrapper, so the constructors share a single default-setup step that can be changed
    ''' in one place.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key (the ID column) equals keyID. Defaults are applied before
    ''' loading, so any value read from the row overwrites its default. The record is not marked new
    ''' here, which lets a later Save update the loaded row.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a record by matching any one column. columnName should be one of the names held in the
    ''' Columns structure, such as Columns.Mes, so that it matches a ColumnName declared in
    ''' GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Called first by every constructor and by the Schema getter. Calling it again is harmless
    ''' because GetTableSchema does nothing once IsSchemaInitialized is set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access when BaseSchema is still Nothing. Because of this, shared
    ''' members such as CreateQuery and the typed column properties work even before any instance
    ''' has been created.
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
    ''' Declares the table's 17 columns in a fixed order and runs only while IsSchemaInitialized is
    ''' False. The order of the Columns.Add calls sets the positions that the typed column
    ''' properties read: ID is at 0, IDVencimento at 1, and so on up to DeletedBy at 16. Inserting,
    ''' removing or reordering a column here shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("VencRemunVariavelCEF", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarId As New TableSchema.TableColumn(schema)
            ' ID is a non-nullable, auto-increment primary key whose value comes from the database
            ' on insert. For that reason Insert never sets Id, and its property has no HasValue
            ' companion.
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            schema.Columns.Add(colvarId)

            ' Every column from here on is nullable. That is why each value property below comes
            ' paired with a HasValue property that can tell a stored null apart from the
            ' property's fallback value.
            Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False
            schema.Columns.Add(colvarIDVencimento)

            Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False
            schema.Columns.Add(colvarIDFuncionario)

            ' AnoCivil and Mes are stored as plain Int32 with no range limits declared. A month
            ' outside 1 to 12, or any year, is accepted by this layer as given.
            Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False
            schema.Columns.Add(colvarAnoCivil)

            Dim colvarMes As New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schema.Columns.Add(colvarMes)

            ' NumHoras, ValorHora and Total, with their R counterparts further down, are Double
            ' columns. MaxLength stays 0 because length applies only to text columns.
            Dim colvarNumHoras As New TableSchema.TableColumn(schema)
            colvarNumHoras.ColumnName = "NumHoras"
            colvarNumHoras.DataType = DbType.Double
            colvarNumHoras.MaxLength = 0
            colvarNumHoras.AutoIncrement = False
            colvarNumHoras.IsNullable = True
            colvarNumHoras.IsPrimaryKey = False
            colvarNumHoras.IsForeignKey = False
            colvarNumHoras.IsReadOnly = False
            schema.Columns.Add(colvarNumHoras)

            Dim colvarValorHora As New TableSchema.TableColumn(schema)
            colvarValorHora.ColumnName = "ValorHora"
            colvarValorHora.DataType = DbType.Double
            colvarValorHora.MaxLength = 0
            colvarValorHora.AutoIncrement = False
            colvarValorHora.IsNullable = True
            colvarValorHora.IsPrimaryKey = False
            colvarValorHora.IsForeignKey = False
            colvarValorHora.IsReadOnly = False
            schema.Columns.Add(colvarValorHora)

            Dim colvarTotal As New TableSchema.TableColumn(schema)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False
            schema.Columns.Add(colvarTotal)

            Dim colvarNumHorasR As New TableSchema.TableColumn(schema)
            colvarNumHorasR.ColumnName = "NumHorasR"
            colvarNumHorasR.DataType = DbType.Double
            colvarNumHorasR.MaxLength = 0
            colvarNumHorasR.AutoIncrement = False
            colvarNumHorasR.IsNullable = True
            colvarNumHorasR.IsPrimaryKey = False
            colvarNumHorasR.IsForeignKey = False
            colvarNumHorasR.IsReadOnly = False
            schema.Columns.Add(colvarNumHorasR)

            Dim colvarValorHoraR As New TableSchema.TableColumn(schema)
            colvarValorHoraR.ColumnName = "ValorHoraR"
            colvarValorHoraR.DataType = DbType.Double
            colvarValorHoraR.MaxLength = 0
            colvarValorHoraR.AutoIncrement = False
            colvarValorHoraR.IsNullable = True
            colvarValorHoraR.IsPrimaryKey = False
            colvarValorHoraR.IsForeignKey = False
            colvarValorHoraR.IsReadOnly = False
            schema.Columns.Add(colvarValorHoraR)

            Dim colvarTotalR As New TableSchema.TableColumn(schema)
            colvarTotalR.ColumnName = "TotalR"
            colvarTotalR.DataType = DbType.Double
            colvarTotalR.MaxLength = 0
            colvarTotalR.AutoIncrement = False
            colvarTotalR.IsNullable = True
            colvarTotalR.IsPrimaryKey = False
            colvarTotalR.IsForeignKey = False
            colvarTotalR.IsReadOnly = False
            schema.Columns.Add(colvarTotalR)

            ' The audit columns come in pairs: a nullable DateTime for when something happened and
            ' a 100-character text field for who did it, for creation, modification and deletion.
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
            ' AnsiString maps to non-Unicode text. MaxLength 100 is the longest value the schema
            ' describes for CreatedBy, ModifiedBy and DeletedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before the provider registration. After this, Schema stops
            ' rebuilding, and the provider can resolve the table by the name
            ' "VencRemunVariavelCEF".
            BaseSchema = schema
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemunVariavelCEF", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new SubSonic Query over this table. It goes through the Schema property, so the
    ''' schema is built on demand if no constructor has run yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Reads the value directly as Integer, with no null handling, because the ID column is
    ''' declared non-nullable.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' When the column is null the getter returns 0, so a result of 0 is ambiguous. Check
    ''' IDVencimentoHasValue to tell a stored 0 from a null.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False writes Nothing, which stores null. Setting True writes 0 only when the column
    ''' is currently null and keeps any existing value. For example, if the column holds 7, setting
    ''' True leaves 7; if it is null, setting True stores 0. The getter compares the boxed nullable
    ''' with Nothing to detect null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento) Is Nothing Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-as-0 reading as IDVencimento. The schema declares no foreign key, so this layer
    ''' does not check that the number refers to an existing record.
    ''' </summary>
    <XmlAttribute("IDFuncionario")> _
    Public Property IDFuncionario() As Integer
        Get
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDFuncionario, value)
        End Set
    End Property
    ''' <summary>
    ''' Pairs with IDFuncionario. Setting True on a null column stores 0, and setting False clears
    ''' the column to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDFuncionarioHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDFuncionario, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing Then
                    SetColumnValue(Columns.IDFuncionario, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null year reads as 0, which makes 0 the marker for "no year". Use AnoCivilHasValue when
    ''' the difference matters.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil() As Integer
        Get
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False clears AnoCivil to null. Setting True fills in 0 only if no year is stored.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil) Is Nothing Then
                    SetColumnValue(Columns.AnoCivil, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null month reads as 0, which lies outside any real month number, so callers can treat 0
    ''' from this getter as "not set".
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null Mes stores 0, and setting False stores null. An existing month is
    ''' left alone when True is set.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Double reads as 0. NumHorasHasValue separates a real zero-hour entry from a missing
    ''' one.
    ''' </summary>
    <XmlAttribute("NumHoras")> _
    Public Property NumHoras() As Double
        Get
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumHoras, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True writes 0 only into a null NumHoras. Setting False removes the value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumHorasHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumHoras, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras) Is Nothing Then
                    SetColumnValue(Columns.NumHoras, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null ValorHora reads as 0, just as NumHoras does.
    ''' </summary>
    <XmlAttribute("ValorHora")> _
    Public Property ValorHora() As Double
        Get
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHora)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorHora, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False clears ValorHora, and setting True fills in 0 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorHoraHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHora) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorHora, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHora) Is Nothing Then
                    SetColumnValue(Columns.ValorHora, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Total is stored exactly as assigned. Nothing in this class derives it from NumHoras and
    ''' ValorHora, so a caller that changes either one must also set Total itself if the two are
    ''' meant to agree.
    ''' </summary>
    <XmlAttribute("Total")> _
    Public Property Total() As Double
        Get
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Total, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False nulls Total, and setting True stores 0 only if Total is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Total) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Total, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Total) Is Nothing Then
                    SetColumnValue(Columns.Total, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The R columns mirror NumHoras, ValorHora and Total and follow the same rule: a null reads as
    ''' 0.
    ''' </summary>
    <XmlAttribute("NumHorasR")> _
    Public Property NumHorasR() As Double
        Get
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasR)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumHorasR, value)
        End Set
    End Property
    ''' <summary>
    ''' Same set rules as NumHorasHasValue, applied to NumHorasR.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumHorasRHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasR) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NumHorasR, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasR) Is Nothing Then
                    SetColumnValue(Columns.NumHorasR, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null ValorHoraR reads as 0. Like TotalR, it is independent of the other R columns in this
    ''' code.
    ''' </summary>
    <XmlAttribute("ValorHoraR")> _
    Public Property ValorHoraR() As Double
        Get
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraR)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorHoraR, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True fills a null ValorHoraR with 0, and setting False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorHoraRHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraR) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ValorHoraR, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraR) Is Nothing Then
                    SetColumnValue(Columns.ValorHoraR, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' TotalR is stored as given. This class does not compute it from NumHorasR and ValorHoraR.
    ''' </summary>
    <XmlAttribute("TotalR")> _
    Public Property TotalR() As Double
        Get
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalR)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalR, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False nulls TotalR, and setting True stores 0 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalRHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalR) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TotalR, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalR) Is Nothing Then
                    SetColumnValue(Columns.TotalR, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null date reads as 1 January 1900, so that date acts as the "no date" marker. A genuine
    ''' 1900-01-01 value can only be told apart through CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not prop.HasValue Then
                Return New System.DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null CreatedOn stores the 1900-01-01 marker date rather than the current
    ''' time. Setting False stores null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Strings pass straight through and can hold Nothing themselves, so no HasValue companion is
    ''' needed. The schema allows up to 100 characters.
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
    ''' Follows the same 1900-01-01 fallback as CreatedOn. Nothing in this class sets ModifiedOn
    ''' automatically; it changes only when assigned.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not prop.HasValue Then
                Return New System.DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True stores 1900-01-01 only when ModifiedOn is null, and setting False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds whatever text the caller assigns. Save receives the user name separately, as a
    ''' parameter, in Insert and Update.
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
    ''' A null DeletedOn reads as 1900-01-01. Callers testing whether a row is marked deleted should
    ''' use DeletedOnHasValue rather than compare dates.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not prop.HasValue Then
                Return New System.DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False clears the deletion date to null. Setting True writes the 1900-01-01 marker
    ''' only if no date is stored.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New System.DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain text with no null conversion. A null DeletedBy stays Nothing on read.
    ''' </summary>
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

#Region "ForeignKey Properties"

#End Region

#Region "ActiveRecord Support Methods"
    ''' <summary>
    ''' Creates a row from explicit values. Id is left out because the database generates it. Every
    ''' parameter has a non-nullable type, so each nullable column receives a value: passing 0 or
    ''' 1900-01-01 stores that value, not null. To insert a null, build an instance and set the
    ''' matching HasValue property to False before saving.
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varTotal As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varTotalR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New VencRemunVariavelCEF()

        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.NumHoras = varNumHoras

        item.ValorHora = varValorHora

        item.Total = varTotal

        item.NumHorasR = varNumHorasR

        item.ValorHoraR = varValorHoraR

        item.TotalR = varTotalR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Chooses the user name handed to Save. Inside a web request it takes the request user's
        ' identity name; otherwise, for example in a service or a background thread, it takes the
        ' current thread principal's name.
        if System.Web.HttpContext.Current isnot nothing then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        end if
    End Sub

    ''' <summary>
    ''' Overwrites all 16 data columns of the row whose ID is varId, including the audit fields,
    ''' with the values passed in. The existing row is not loaded first, so any column the caller
    ''' does not intend to change must still be supplied with its current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varId As Integer, ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varTotal As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varTotalR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New VencRemunVariavelCEF()
        item.Id = varId

        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.NumHoras = varNumHoras

        item.ValorHora = varValorHora

        item.Total = varTotal

        item.NumHorasR = varNumHorasR

        item.ValorHoraR = varValorHoraR

        item.TotalR = varTotalR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' The parameterless constructor marked the object as new. Without resetting IsNew, Save
        ' would insert a second row instead of updating row varId.
        item.IsNew = false

        ' Uses the same user-name choice as Insert, so updates are saved under the web user when a
        ' request is active and under the thread principal otherwise.
        if System.Web.HttpContext.Current isnot nothing then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        end if
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 matches the first Columns.Add in GetTableSchema. Each typed column property depends
    ''' on that position, not on a name lookup.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Position 1 is IDVencimento. The order here follows the Add calls one for one.
    ''' </summary>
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

    ''' <summary>
    ''' Position 5 is NumHoras, the first of the six Double columns, which run through position 10.
    ''' </summary>
    Public Shared ReadOnly Property NumHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property NumHorasRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ValorHoraRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Position 10 is TotalR, the last Double column. The audit columns begin at position 11.
    ''' </summary>
    Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    ''' <summary>
    ''' Position 16 is DeletedBy, the seventeenth and last column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys by every property accessor. Each string must
    ''' match a ColumnName declared in GetTableSchema exactly, or the lookups in GetColumnValue and
    ''' SetColumnValue will not find the column.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' "ID" is upper case in the database, while the field and property are named Id. The
        ''' accessors go through this string, not the member name.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDFuncionario As String = "IDFuncionario"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared Mes As String = "Mes"
        Public Shared NumHoras As String = "NumHoras"
        Public Shared ValorHora As String = "ValorHora"
        Public Shared Total As String = "Total"
        Public Shared NumHorasR As String = "NumHorasR"
        Public Shared ValorHoraR As String = "ValorHoraR"
        Public Shared TotalR As String = "TotalR"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Dim x As Integer
    End Structure

#End Region
End Class
End Namespace
