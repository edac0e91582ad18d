' Maps one row of the Remun1Faltas table (schema dbo, provider SubSonicProviderVencimentosP) onto
' a SubSonic ActiveRecord object that is serializable to XML. The shared GetTableSchema builds the
' column list once, stores it in BaseSchema and registers it with the provider, and every
' constructor, the Schema property, CreateQuery and the typed column accessors go through it
' first. Each instance property reads or writes its column through GetColumnValue and
' SetColumnValue, keyed by the names held in the Columns structure. The shared Insert and Update
' build a fresh record from plain arguments and save it under the current user's identity name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Marked serializable so instances can be serialized with the .NET formatters; the XmlAttribute
''' and XmlIgnore markers below control the XML shape separately.
''' </summary>
<Serializable()>
Public Class Remun1Falta
    Inherits ActiveRecord(Of Remun1Falta)
    ''' <summary>
    ''' Builds an empty record for insertion: the schema is made ready first, then column defaults
    ''' are applied, and MarkNew flags the record so that a later Save inserts a row instead of
    ''' updating one.
    ''' </summary>
    Public Sub New()
        ' Must run before any column access, because the defaults and loads that follow look up
        ' columns in the shared schema.
        SetSQLProps()
        InitSetDefaults()
        ' Without MarkNew the record would not be flagged as new, and a plain Save would not be
        ' treated as an insert.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Offers a choice of defaults: True applies ForceDefaults, False skips defaults entirely,
    ''' because InitSetDefaults is not called on this path, so every column starts unset.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' Marked new on both branches, so this constructor also always produces a record meant for
        ' insertion.
        MarkNew()
    End Sub

    ''' <summary>
    ''' A single wrapper around SetDefaults, shared by the constructors that set up defaults before
    ''' loading or inserting.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key, which is the ID column. The defaults are applied first
    ''' and are then overwritten by whatever LoadByKey reads.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' The record is not marked new here; whether a row was found is left to LoadByKey.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the first matching row by an arbitrary column. Pass one of the Columns names, for
    ''' example Columns.IDFalta, so that the name matches the schema exactly.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnValue is handed to LoadByParam unchanged and compared against the named column.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so it can run from both the instance constructors and the shared Schema property, all
    ''' of which need the schema to exist before they touch a column.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy accessor for the table schema. CreateQuery and every typed column property depend on
    ''' it, so the schema is built on first use, even if no instance has been created yet.
    ''' </summary>
    Public Shared ReadOnly Property [Schema]() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema has run once. After that the same
            ' schema object is returned on every call.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table schema once per process. The order of the Columns.Add calls sets the column
    ''' indexes that the typed column properties read, so adding, removing or reordering a column
    ''' here shifts every index after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guards against building and registering the schema twice; later calls fall through and
        ' leave BaseSchema as it is.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("Remun1Faltas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' Starts an empty collection. The list position of each column is fixed by the order
            ' of the Add calls that follow.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            ' The dbo schema name is used when the provider builds SQL for this table.
            tblSchema.SchemaName = "dbo"
            'columns
            Dim colvarFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFuncionario.ColumnName = "Funcionario"
            colvarFuncionario.DataType = DbType.Int32
            colvarFuncionario.MaxLength = 0
            colvarFuncionario.AutoIncrement = False
            colvarFuncionario.IsNullable = True
            colvarFuncionario.IsPrimaryKey = False
            colvarFuncionario.IsForeignKey = False
            colvarFuncionario.IsReadOnly = False

            tblSchema.Columns.Add(colvarFuncionario)

            ' Index 1, nullable Int32.
            Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False

            tblSchema.Columns.Add(colvarIDVencimento)

            ' Index 2, nullable Int32.
            Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIDFalta.ColumnName = "IDFalta"
            colvarIDFalta.DataType = DbType.Int32
            colvarIDFalta.MaxLength = 0
            colvarIDFalta.AutoIncrement = False
            colvarIDFalta.IsNullable = True
            colvarIDFalta.IsPrimaryKey = False
            colvarIDFalta.IsForeignKey = False
            colvarIDFalta.IsReadOnly = False

            tblSchema.Columns.Add(colvarIDFalta)

            ' Index 3. MaxLength 0 is used for every non-string column; only the three audit name
            ' columns set a length.
            Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDataFalta.ColumnName = "DataFalta"
            colvarDataFalta.DataType = DbType.DateTime
            colvarDataFalta.MaxLength = 0
            colvarDataFalta.AutoIncrement = False
            colvarDataFalta.IsNullable = True
            colvarDataFalta.IsPrimaryKey = False
            colvarDataFalta.IsForeignKey = False
            colvarDataFalta.IsReadOnly = False

            tblSchema.Columns.Add(colvarDataFalta)

            ' Index 4, nullable Int32.
            Dim colvarAnoVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAnoVencimento.ColumnName = "AnoVencimento"
            colvarAnoVencimento.DataType = DbType.Int32
            colvarAnoVencimento.MaxLength = 0
            colvarAnoVencimento.AutoIncrement = False
            colvarAnoVencimento.IsNullable = True
            colvarAnoVencimento.IsPrimaryKey = False
            colvarAnoVencimento.IsForeignKey = False
            colvarAnoVencimento.IsReadOnly = False

            tblSchema.Columns.Add(colvarAnoVencimento)

            ' Index 5, nullable Int32.
            Dim colvarMesVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMesVencimento.ColumnName = "MesVencimento"
            colvarMesVencimento.DataType = DbType.Int32
            colvarMesVencimento.MaxLength = 0
            colvarMesVencimento.AutoIncrement = False
            colvarMesVencimento.IsNullable = True
            colvarMesVencimento.IsPrimaryKey = False
            colvarMesVencimento.IsForeignKey = False
            colvarMesVencimento.IsReadOnly = False

            tblSchema.Columns.Add(colvarMesVencimento)

            ' Index 6, the only Boolean column; its property falls back to False when the value is
            ' null.
            Dim colvarContada As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarContada.ColumnName = "Contada"
            colvarContada.DataType = DbType.Boolean
            colvarContada.MaxLength = 0
            colvarContada.AutoIncrement = False
            colvarContada.IsNullable = True
            colvarContada.IsPrimaryKey = False
            colvarContada.IsForeignKey = False
            colvarContada.IsReadOnly = False

            tblSchema.Columns.Add(colvarContada)

            ' Index 7, nullable Int32.
            Dim colvarLinha As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarLinha.ColumnName = "Linha"
            colvarLinha.DataType = DbType.Int32
            colvarLinha.MaxLength = 0
            colvarLinha.AutoIncrement = False
            colvarLinha.IsNullable = True
            colvarLinha.IsPrimaryKey = False
            colvarLinha.IsForeignKey = False
            colvarLinha.IsReadOnly = False

            tblSchema.Columns.Add(colvarLinha)

            ' Index 8, nullable Int32.
            Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False

            tblSchema.Columns.Add(colvarAnoCivil)

            ' Index 9 and the only primary key. Being AutoIncrement and non-nullable, it is the
            ' one column whose property has no HasValue partner, and Insert never sets it.
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            tblSchema.Columns.Add(colvarId)

            ' Index 10. The database name is upper-case FK_FaltaFuncionario while the property is
            ' Fk_FaltaFuncionario, so lookups must use Columns.Fk_FaltaFuncionario. It is declared
            ' with IsForeignKey False, so no relationship is described here.
            Dim colvarFk_FaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_FaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
            colvarFk_FaltaFuncionario.DataType = DbType.Int32
            colvarFk_FaltaFuncionario.MaxLength = 0
            colvarFk_FaltaFuncionario.AutoIncrement = False
            colvarFk_FaltaFuncionario.IsNullable = True
            colvarFk_FaltaFuncionario.IsPrimaryKey = False
            colvarFk_FaltaFuncionario.IsForeignKey = False
            colvarFk_FaltaFuncionario.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_FaltaFuncionario)

            ' Index 11, nullable DateTime. It is written like any other column; nothing in this
            ' file fills it automatically.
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

            ' Index 12, an AnsiString limited to 100 characters. The same shape is used for
            ' ModifiedBy and DeletedBy.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedBy)

            ' Index 13, nullable DateTime.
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

            ' Index 14, AnsiString of up to 100 characters.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedBy)

            ' Index 15, nullable DateTime. It is an ordinary column here; this class does no row
            ' filtering on it.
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

            ' Index 16 and the last column, so DeletedByColumn reads Columns(16).
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarDeletedBy)

            ' Publishing the schema through BaseSchema sets IsSchemaInitialized, which stops later
            ' calls from rebuilding it.
            BaseSchema = tblSchema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Remun1Faltas", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query bound to this table. Going through Schema makes sure the schema
    ''' exists and is registered even when no instance has been made.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Properties"

    ''' <summary>
    ''' Exposed as an XML attribute. A null database value reads as 0, so check FuncionarioHasValue
    ''' to tell a stored 0 from a missing value.
    ''' </summary>
    <XmlAttribute("Funcionario")> _
    Public Property Funcionario() As Integer
        Get
            ' The value is read as Nullable(Of Integer) and boxed into Object. A null column
            ' therefore becomes Nothing rather than throwing.
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario)
            ' Example: a row with Funcionario NULL returns 0, and a row holding 7 returns 7.
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter always stores a real Integer, so writing 0 stores 0 and never NULL. To
            ' store NULL, set FuncionarioHasValue to False instead.
            SetColumnValue(Columns.Funcionario, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML so the attribute list carries only column values. It is the null flag for
    ''' Funcionario.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FuncionarioHasValue() As Boolean
        Get
            ' True exactly when the stored value is not null, whatever the number is.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before deciding, so that setting True never overwrites an
            ' existing value.
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario)
            ' Setting False clears the column to null and returns at once; any earlier value is
            ' lost.
            If Not value Then
                SetColumnValue(Columns.Funcionario, Nothing)
                Return
            End If

            ' Setting True on a null column stores 0. Setting True on a column that already holds,
            ' say, 12 leaves the 12 in place.
            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Funcionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern as Funcionario; IDVencimentoHasValue distinguishes NULL from 0.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores null; setting True fills a null with 0 and leaves any existing value
    ''' alone.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null IDFalta reads as 0; use IDFaltaHasValue to detect the null.
    ''' </summary>
    <XmlAttribute("IDFalta")> _
    Public Property IDFalta() As Integer
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDFalta, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for IDFalta, with the same set rules as the other HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDFaltaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
            If Not value Then
                SetColumnValue(Columns.IDFalta, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.IDFalta, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DataFalta reads as 1 January 1900 instead of DateTime.MinValue, so that date is
    ''' ambiguous unless DataFaltaHasValue is checked.
    ''' </summary>
    <XmlAttribute("DataFalta")> _
    Public Property DataFalta() As DateTime
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta)
            If obj Is Nothing Then
                ' The fallback date is built fresh on each read; it matches the value the HasValue
                ' setter writes.
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return CType(obj, DateTime)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataFalta, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DataFalta.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataFaltaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta)
            If Not value Then
                SetColumnValue(Columns.DataFalta, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                ' Setting True on a null date stores the 1900-01-01 placeholder, so the getter
                ' returns the same value before and after, and only the flag changes.
                SetColumnValue(Columns.DataFalta, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null AnoVencimento reads as 0; AnoVencimentoHasValue tells the two apart.
    ''' </summary>
    <XmlAttribute("AnoVencimento")> _
    Public Property AnoVencimento() As Integer
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AnoVencimento: False stores null, True fills a null with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoVencimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
            If Not value Then
                SetColumnValue(Columns.AnoVencimento, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.AnoVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null MesVencimento reads as 0. The type does not restrict the range, so any Integer is
    ''' accepted on write.
    ''' </summary>
    <XmlAttribute("MesVencimento")> _
    Public Property MesVencimento() As Integer
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.MesVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for MesVencimento, with the same rules as the other integer flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesVencimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
            If Not value Then
                SetColumnValue(Columns.MesVencimento, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.MesVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Contada reads as False, so False may mean either a stored False or null;
    ''' ContadaHasValue separates the two.
    ''' </summary>
    <XmlAttribute("Contada")> _
    Public Property Contada() As Boolean
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
            If obj Is Nothing Then
                ' Example: a NULL row and a row holding False both return False, but only the
                ' second has ContadaHasValue True.
                Return CType(False, Boolean)
            Else
                Return CType(obj, Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Contada, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Contada; setting True on a null column stores False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ContadaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
            If Not value Then
                SetColumnValue(Columns.Contada, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Contada, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Linha reads as 0; check LinhaHasValue to tell it from a stored 0.
    ''' </summary>
    <XmlAttribute("Linha")> _
    Public Property Linha() As Integer
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.Linha)
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Linha, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Linha.
    ''' </summary>
    <XmlIgnore()> _
    Public Property LinhaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Linha) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Linha)
            If Not value Then
                SetColumnValue(Columns.Linha, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Linha, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null AnoCivil reads as 0; AnoCivilHasValue separates a missing year from a stored 0.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil() As Integer
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for AnoCivil; False stores null and True fills a null with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If Not value Then
                SetColumnValue(Columns.AnoCivil, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The primary key. It is read straight as Integer with no null fallback, because the schema
    ''' declares ID non-nullable.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            ' On a new record that has not been saved yet, this returns whatever GetColumnValue
            ' yields for an unset column, not a database identity.
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            ' Setting the key matters mainly for Update, which uses it to say which row to write.
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' A null value reads as 0; Fk_FaltaFuncionarioHasValue separates the two.
    ''' </summary>
    <XmlAttribute("Fk_FaltaFuncionario")> _
    Public Property Fk_FaltaFuncionario() As Integer
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
            If obj Is Nothing Then
                Return CType(0, Integer)
            Else
                Return CType(obj, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FaltaFuncionario, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for Fk_FaltaFuncionario, with the same rules as the other integer flags.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FaltaFuncionarioHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaFuncionario) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
            If Not value Then
                SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as 1 January 1900, the same placeholder used for every date column
    ''' here.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If obj Is Nothing Then
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return CType(obj, DateTime)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for CreatedOn; setting True on a null stores the 1900-01-01 placeholder.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Strings need no HasValue partner: a null column comes back as Nothing and Nothing can be
    ''' written back directly.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As [String]
        Get
            ' Reads without a fallback, so callers may get Nothing. The schema limits stored
            ' values to 100 characters.
            Return GetColumnValue(Of [String])(Columns.CreatedBy)
        End Get
        Set(ByVal value As [String])
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A null ModifiedOn reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If obj Is Nothing Then
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return CType(obj, DateTime)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' May return Nothing; up to 100 characters per the schema.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As [String]
        Get
            Return GetColumnValue(Of [String])(Columns.ModifiedBy)
        End Get
        Set(ByVal value As [String])
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A null DeletedOn reads as 1 January 1900, so test DeletedOnHasValue rather than comparing
    ''' dates to find rows with no deletion date.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim obj As Object = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If obj Is Nothing Then
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return CType(obj, DateTime)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Null flag for DeletedOn; False clears it back to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
                Return
            End If

            If value And Not currentValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' May return Nothing; up to 100 characters per the schema.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As [String]
        Get
            Return GetColumnValue(Of [String])(Columns.DeletedBy)
        End Get
        Set(ByVal value As [String])
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region


#Region "Shared Methods"

    ''' <summary>
    ''' Inserts one row from plain values. The parameters are non-nullable, so every nullable column
    ''' is written with a concrete value: 0, False or a date, never NULL. ID is not a parameter
    ''' because the column is auto-incrementing.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFuncionario As Integer, ByVal varIDVencimento As Integer, ByVal varIDFalta As Integer, ByVal varDataFalta As DateTime, ByVal varAnoVencimento As Integer, ByVal varMesVencimento As Integer, ByVal varContada As Boolean, ByVal varLinha As Integer, ByVal varAnoCivil As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As [String], ByVal varModifiedOn As DateTime, ByVal varModifiedBy As [String], ByVal varDeletedOn As DateTime, ByVal varDeletedBy As [String])
        ' A parameterless construction, so the record gets defaults and is marked new before the
        ' arguments are copied in.
        Dim item As New Remun1Falta()

        item.Funcionario = varFuncionario

        item.IDVencimento = varIDVencimento

        item.IDFalta = varIDFalta

        item.DataFalta = varDataFalta

        item.AnoVencimento = varAnoVencimento

        item.MesVencimento = varMesVencimento

        item.Contada = varContada

        item.Linha = varLinha

        item.AnoCivil = varAnoCivil

        ' Each assignment goes through the typed setter, so for example varLinha = 0 stores 0, not
        ' NULL.
        item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

        ' The audit columns are copied from the arguments exactly as given; nothing here stamps
        ' them with the current time or user.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Inside an ASP.NET request the web user's name is passed to Save; outside one it falls
        ' back to the thread principal's identity name.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Used by non-web callers such as services or tests. It relies on the thread principal
            ' having an identity.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose ID is varId, without reading it first. Any column
    ''' the caller does not mean to change must still be passed its current value, or it is
    ''' replaced.
    ''' </summary>
    Public Shared Sub Update(ByVal varFuncionario As Integer, ByVal varIDVencimento As Integer, ByVal varIDFalta As Integer, ByVal varDataFalta As DateTime, ByVal varAnoVencimento As Integer, ByVal varMesVencimento As Integer, ByVal varContada As Boolean, ByVal varLinha As Integer, ByVal varAnoCivil As Integer, ByVal varId As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As [String], ByVal varModifiedOn As DateTime, ByVal varModifiedBy As [String], ByVal varDeletedOn As DateTime, ByVal varDeletedBy As [String])
        ' A new record is built instead of loading the existing row, so no database read happens
        ' before the write.
        Dim item As New Remun1Falta()

        item.Funcionario = varFuncionario

        item.IDVencimento = varIDVencimento

        item.IDFalta = varIDFalta

        item.DataFalta = varDataFalta

        item.AnoVencimento = varAnoVencimento

        item.MesVencimento = varMesVencimento

        item.Contada = varContada

        item.Linha = varLinha

        item.AnoCivil = varAnoCivil

        ' The key is set here so that the save targets the row with this ID.
        item.Id = varId

        item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clears the new flag set by the constructor, so that SubSonic's Save performs an UPDATE
        ' of the row with this ID instead of an INSERT.
        item.IsNew = False

        ' The user name is chosen the same way as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Typed accessors for the schema columns, one per column, for use in queries. Each reads a
    ''' fixed position, so each index must match the order of the Columns.Add calls in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property FuncionarioColumn() As TableSchema.TableColumn
        Get
            ' Position 0 is Funcionario, the first column added.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MesVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ContadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property LinhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' ID was added tenth, so it sits at index 9 even though it is the primary key.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Index 10 holds FK_FaltaFuncionario, the column added right after ID.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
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
    ''' Index 16 is the last of the 17 columns added to the schema.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column-name constants used as keys for GetColumnValue, SetColumnValue and LoadByParam. Each
    ''' string must equal a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so this field exists
        ''' only to satisfy that rule; everything useful here is Shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Public Shared fields, not constants, so code can reassign them. Doing so would redirect
        ''' every property that reads this column.
        ''' </summary>
        Public Shared Funcionario As String = "Funcionario"
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDFalta As String = "IDFalta"
        Public Shared DataFalta As String = "DataFalta"
        Public Shared AnoVencimento As String = "AnoVencimento"
        Public Shared MesVencimento As String = "MesVencimento"
        Public Shared Contada As String = "Contada"
        Public Shared Linha As String = "Linha"
        Public Shared AnoCivil As String = "AnoCivil"
        ''' <summary>
        ''' The value is upper-case "ID" to match the schema's ColumnName, while the member is named
        ''' Id.
        ''' </summary>
        Public Shared Id As String = "ID"
        ''' <summary>
        ''' The value keeps the upper-case "FK_" prefix of the schema's ColumnName, unlike the
        ''' member name.
        ''' </summary>
        Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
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
