' Maps one row of the dbo table FicheiroBancoMultiMoeda, reached through the
' SubSonicProviderInovarPessoal provider, onto a SubSonic ActiveRecord object. The row holds two
' integer links, a name, a process number, a manual flag, NIF, currency type, an amount, IBAN and
' BICSWIFT, plus audit columns. The shared table schema is built once by GetTableSchema, kept in
' BaseSchema and registered with the provider. Every constructor, CreateQuery and the ...Column
' accessors pass through it first. Typed properties read and write values by the name strings in
' the Columns structure, turning database NULL into 0, False or 1 January 1900, and ...HasValue
' companions test or set NULL. Insert and Update are one-call shared helpers that fill a fresh
' instance and Save it under the current web or thread user name.
Option Strict Off
Option Explicit On

Imports System
Imports InovarMais.Core
Imports InovarMais.Core.Utilities
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

<Serializable()> _
Partial Public Class FicheiroBancoMultiMoeda
    Inherits ActiveRecord(Of FicheiroBancoMultiMoeda)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds or reuses the shared schema, then applies the class defaults, then marks the object
    ''' new so that a later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this skips SetDefaults. With True, defaults come from
    ''' ForceDefaults; with False, the columns start with no defaults applied at all. Either way the
    ''' object is marked new, so Save inserts.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ' Runs only when the caller asks for database defaults. The schema must already exist,
            ' which is why SetSQLProps comes first.
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' The parameterless and loading constructors apply defaults through this one wrapper, before
    ''' any load or property assignment touches the columns.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are set first and then replaced by whatever LoadByKey reads for this primary-key
    ''' value. MarkNew is not called here, unlike the creating constructors.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' The column name should be one of the strings in Columns, such as Columns.Nif, which is
    ''' "NIF", rather than the property name. The value is matched against that database column by
    ''' LoadByParam.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Each constructor calls this before anything else so the schema exists before SetDefaults,
    ''' ForceDefaults, LoadByKey or LoadByParam needs it. After the first call it does almost
    ''' nothing, because GetTableSchema is guarded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy accessor. The first read, even before any instance exists, builds the schema through
    ''' SetSQLProps. Later reads return the cached BaseSchema, which CreateQuery and the ...Column
    ''' properties index into.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema reaches its assignment, so this check
            ' is what starts the one-time build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list once. The order of the Columns.Add calls below is an invariant: the
    ''' ...Column accessors read Schema.Columns by position, so inserting, removing or reordering a
    ''' column here shifts every index after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        ' Once the schema exists, repeated calls from every constructor and from Schema skip the
        ' whole build.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheiroBancoMultiMoeda", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' A new empty collection must be in place before the columns below can be added to it.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Together with the table name, this makes the table addressed as
            ' dbo.FicheiroBancoMultiMoeda.
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_FicheiroBancoMultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 0, the integer identity key. AutoIncrement tells SubSonic the database assigns
            ' it on insert. It is the only column declared not nullable, and Update uses it to
            ' pick the row.
            colvarPk_FicheiroBancoMultiMoeda.ColumnName = "PK_FicheiroBancoMultiMoeda"
            colvarPk_FicheiroBancoMultiMoeda.DataType = DbType.Int32
            colvarPk_FicheiroBancoMultiMoeda.MaxLength = 0
            colvarPk_FicheiroBancoMultiMoeda.AutoIncrement = True
            colvarPk_FicheiroBancoMultiMoeda.IsNullable = False
            colvarPk_FicheiroBancoMultiMoeda.IsPrimaryKey = True
            colvarPk_FicheiroBancoMultiMoeda.IsForeignKey = False
            colvarPk_FicheiroBancoMultiMoeda.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_FicheiroBancoMultiMoeda)

            ' Index 1, a nullable integer. The property getter maps NULL to 0, so a caller needs
            ' Fk_FicheiroBancoHasValue to tell NULL from a stored 0.
            Dim colvarFk_FicheiroBanco As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_FicheiroBanco.ColumnName = "FK_FicheiroBanco"
            colvarFk_FicheiroBanco.DataType = DbType.Int32
            colvarFk_FicheiroBanco.MaxLength = 0
            colvarFk_FicheiroBanco.AutoIncrement = False
            colvarFk_FicheiroBanco.IsNullable = True
            colvarFk_FicheiroBanco.IsPrimaryKey = False
            colvarFk_FicheiroBanco.IsForeignKey = False
            colvarFk_FicheiroBanco.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_FicheiroBanco)

            ' Index 2, a nullable integer with the same NULL-to-0 mapping in its getter.
            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Pessoal)

            ' Index 3. AnsiString selects a non-Unicode parameter type, and MaxLength records the
            ' 255-character width.
            Dim colvarNomeFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNomeFuncionario.ColumnName = "NomeFuncionario"
            colvarNomeFuncionario.DataType = DbType.AnsiString
            colvarNomeFuncionario.MaxLength = 255
            colvarNomeFuncionario.AutoIncrement = False
            colvarNomeFuncionario.IsNullable = True
            colvarNomeFuncionario.IsPrimaryKey = False
            colvarNomeFuncionario.IsForeignKey = False
            colvarNomeFuncionario.IsReadOnly = False
            schemaTable.Columns.Add(colvarNomeFuncionario)

            ' Index 4, a nullable integer; its getter also returns 0 for NULL.
            Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroProcesso)

            ' Index 5, a nullable Boolean. Its getter maps NULL to False, so False alone does not
            ' show whether a value was stored.
            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schemaTable.Columns.Add(colvarRegistoManual)

            ' Index 6. The database spelling is upper-case NIF while the property is Nif; lookups
            ' use the Columns.Nif string, which carries the upper-case name.
            Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNif.ColumnName = "NIF"
            colvarNif.DataType = DbType.AnsiString
            colvarNif.MaxLength = 50
            colvarNif.AutoIncrement = False
            colvarNif.IsNullable = True
            colvarNif.IsPrimaryKey = False
            colvarNif.IsForeignKey = False
            colvarNif.IsReadOnly = False
            schemaTable.Columns.Add(colvarNif)

            ' Index 7, free text of up to 50 characters. Nothing in this class limits which
            ' currency values are stored.
            Dim colvarTipoMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoMoeda.ColumnName = "TipoMoeda"
            colvarTipoMoeda.DataType = DbType.AnsiString
            colvarTipoMoeda.MaxLength = 50
            colvarTipoMoeda.AutoIncrement = False
            colvarTipoMoeda.IsNullable = True
            colvarTipoMoeda.IsPrimaryKey = False
            colvarTipoMoeda.IsForeignKey = False
            colvarTipoMoeda.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoMoeda)

            ' Index 8, a nullable Double; its getter returns 0R for NULL.
            Dim colvarValorReceber As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorReceber.ColumnName = "ValorReceber"
            colvarValorReceber.DataType = DbType.Double
            colvarValorReceber.MaxLength = 0
            colvarValorReceber.AutoIncrement = False
            colvarValorReceber.IsNullable = True
            colvarValorReceber.IsPrimaryKey = False
            colvarValorReceber.IsForeignKey = False
            colvarValorReceber.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorReceber)

            ' Indices 9 and 10 hold IBAN and BICSWIFT as 50-character AnsiString values. No format
            ' check is made in this class.
            Dim colvarIban As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIban.ColumnName = "IBAN"
            colvarIban.DataType = DbType.AnsiString
            colvarIban.MaxLength = 50
            colvarIban.AutoIncrement = False
            colvarIban.IsNullable = True
            colvarIban.IsPrimaryKey = False
            colvarIban.IsForeignKey = False
            colvarIban.IsReadOnly = False
            schemaTable.Columns.Add(colvarIban)

            Dim colvarBicswift As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarBicswift.ColumnName = "BICSWIFT"
            colvarBicswift.DataType = DbType.AnsiString
            colvarBicswift.MaxLength = 50
            colvarBicswift.AutoIncrement = False
            colvarBicswift.IsNullable = True
            colvarBicswift.IsPrimaryKey = False
            colvarBicswift.IsForeignKey = False
            colvarBicswift.IsReadOnly = False
            schemaTable.Columns.Add(colvarBicswift)

            ' Indices 11 to 16 are three audit pairs: CreatedOn/CreatedBy, ModifiedOn/ModifiedBy
            ' and DeletedOn/DeletedBy. Each pair is a nullable DateTime and a 250-character user
            ' name.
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
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned only after all seventeen columns are added, so anything that
            ' reads it after this point sees the complete column list.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroBancoMultiMoeda", schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table. It goes through the Schema property, so a query
    ''' can be created before any instance exists and the schema is built on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Read and written as a plain Integer, since the key column is not nullable.
    ''' </summary>
    <XmlAttribute("Pk_FicheiroBancoMultiMoeda")> _
    Public Property Pk_FicheiroBancoMultiMoeda() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroBancoMultiMoeda)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FicheiroBancoMultiMoeda, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the column as Nullable(Of Integer) and returns 0 for NULL. For example, a row whose
    ''' FK_FicheiroBanco is NULL reads as 0, exactly like a stored 0. The setter takes a plain
    ''' Integer, so it cannot write NULL; use Fk_FicheiroBancoHasValue for that.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroBanco")> _
    Public Property Fk_FicheiroBanco() As Integer
        Get
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return 0

            End If

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FicheiroBanco, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of serialized XML. The getter is True when the column is not
    ''' NULL. In the setter, False writes NULL, and True writes 0 only when the column is currently
    ''' NULL, leaving an existing value untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FicheiroBancoHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
            If value = False Then
                ' Nothing stored here is how the column is cleared to NULL.
                SetColumnValue(Columns.Fk_FicheiroBanco, Nothing)
            Else
                ' Inside this Else branch value is already True, so the test reduces to Not
                ' isnull.HasValue: 0 is filled in only over a NULL.
                If value And Not isnull.HasValue Then
                    SetColumnValue(Columns.Fk_FicheiroBanco, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same NULL-to-0 mapping as Fk_FicheiroBanco; Fk_PessoalHasValue distinguishes a NULL from a
    ''' stored 0.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return 0

            End If

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Fk_FicheiroBancoHasValue. For example, a stored 42 stays 42 after setting
    ''' True, while a NULL becomes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            If value = False Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            Else
                If value And Not isnull.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns pass NULL through as Nothing, so they have no HasValue companion.
    ''' NomeFuncionario, Nif, TipoMoeda, Iban, Bicswift and the three ...By columns follow this
    ''' shape.
    ''' </summary>
    <XmlAttribute("NomeFuncionario")> _
    Public Property NomeFuncionario() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeFuncionario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeFuncionario, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when NumeroProcesso is NULL.
    ''' </summary>
    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroProcesso)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return 0

            End If

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a NULL column stores 0; setting False stores NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroProcessoHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroProcesso)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of Integer)
            isnull = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroProcesso)
            If value = False Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            Else
                If value And Not isnull.HasValue Then
                    SetColumnValue(Columns.NumeroProcesso, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False, so RegistoManual = False may mean either a stored False or no value;
    ''' check RegistoManualHasValue.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            Dim isnull As System.Nullable(Of Boolean)
            isnull = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return False

            End If

        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property

    ''' <summary>
    ''' Here the filler for True-on-NULL is False, which matches what the getter reports for NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of Boolean)
            isnull = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of Boolean)
            isnull = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            If value = False Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            Else
                If value And Not isnull.HasValue Then
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bound to the upper-case NIF column through Columns.Nif.
    ''' </summary>
    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property

    <XmlAttribute("TipoMoeda")> _
    Public Property TipoMoeda() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoMoeda)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoMoeda, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns 0R, a Double zero, when the amount is NULL.
    ''' </summary>
    <XmlAttribute("ValorReceber")> _
    Public Property ValorReceber() As Double
        Get
            Dim isnull As System.Nullable(Of Double)
            isnull = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorReceber)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return 0R

            End If

        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorReceber, value)
        End Set
    End Property

    ''' <summary>
    ''' In the setter, False stores NULL, and True on a NULL column stores 0 as the filler amount.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorReceberHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of Double)
            isnull = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorReceber)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of Double)
            isnull = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorReceber)
            If value = False Then
                SetColumnValue(Columns.ValorReceber, Nothing)
            Else
                If value And Not isnull.HasValue Then
                    SetColumnValue(Columns.ValorReceber, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Iban")> _
    Public Property Iban() As String
        Get
            Return GetColumnValue(Of String)(Columns.Iban)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Iban, value)
        End Set
    End Property

    <XmlAttribute("Bicswift")> _
    Public Property Bicswift() As String
        Get
            Return GetColumnValue(Of String)(Columns.Bicswift)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Bicswift, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL is read as 1 January 1900, so that date serves as the no-value result for CreatedOn,
    ''' ModifiedOn and DeletedOn. CreatedOnHasValue separates it from a real stored 1900-01-01.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return New DateTime(1900, 1, 1)

            End If

        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' True on a NULL column fills in 1 January 1900, the same date the getter already reports for
    ''' NULL, so reading CreatedOn gives the same result before and after.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not isnull.HasValue Then
                    ' Filling in the getter's fallback date keeps CreatedOn and CreatedOnHasValue
                    ' consistent after the switch.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Audit user name, up to 250 characters; NULL comes back as Nothing.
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
    ''' Same 1900-01-01 fallback for NULL as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return New DateTime(1900, 1, 1)

            End If

        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears ModifiedOn to NULL; True fills in 1900-01-01 only when it is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not isnull.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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
    ''' A NULL DeletedOn reads as 1900-01-01, so the getter never yields NULL. Code that needs to
    ''' know whether DeletedOn is set should use DeletedOnHasValue.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If isnull.HasValue Then
                Return isnull.Value
            Else
                Return New DateTime(1900, 1, 1)

            End If

        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same NULL rules as the other date HasValue helpers.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If isnull.HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim isnull As System.Nullable(Of DateTime)
            isnull = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If value = False Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And Not isnull.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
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

#Region "Inserir e Editar"
    ''' <summary>
    ''' Creates a row in one call. Each parameter is copied to its property and Save inserts the
    ''' row. Every typed setter stores the value it is given, so the value-type columns receive 0,
    ''' False or the supplied dates rather than NULL. For example, passing varFk_Pessoal = 0 stores
    ''' 0, not NULL. The identity key is not a parameter.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FicheiroBanco As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String, ByVal varNumeroProcesso As Integer, ByVal varRegistoManual As Boolean, ByVal varNif As String, ByVal varTipoMoeda As String, ByVal varValorReceber As Double, ByVal varIban As String, ByVal varBicswift As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor applies SetDefaults and MarkNew, so the Save below takes
        ' the insert path.
        Dim item As New FicheiroBancoMultiMoeda()

        item.Fk_FicheiroBanco = varFk_FicheiroBanco
        item.Fk_Pessoal = varFk_Pessoal
        item.NomeFuncionario = varNomeFuncionario
        item.NumeroProcesso = varNumeroProcesso
        item.RegistoManual = varRegistoManual
        item.Nif = varNif
        item.TipoMoeda = varTipoMoeda
        item.ValorReceber = varValorReceber
        item.Iban = varIban
        item.Bicswift = varBicswift
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy


        ' Chooses the user name handed to Save. Outside a web request HttpContext.Current is
        ' Nothing, so the current thread principal's name is used; inside a request, the request
        ' user's name is used.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If


    End Sub
    ''' <summary>
    ''' Writes to an existing row by key without loading it first. A fresh object is filled from all
    ''' seventeen parameters, with varPk_FicheiroBancoMultiMoeda selecting the row. Callers
    ''' therefore supply the values to keep as well as those they change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroBancoMultiMoeda As Integer, ByVal varFk_FicheiroBanco As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String, ByVal varNumeroProcesso As Integer, ByVal varRegistoManual As Boolean, ByVal varNif As String, ByVal varTipoMoeda As String, ByVal varValorReceber As Double, ByVal varIban As String, ByVal varBicswift As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Not read from the database; the object carries only the values assigned below.
        Dim item As New FicheiroBancoMultiMoeda()

        item.Pk_FicheiroBancoMultiMoeda = varPk_FicheiroBancoMultiMoeda
        item.Fk_FicheiroBanco = varFk_FicheiroBanco
        item.Fk_Pessoal = varFk_Pessoal
        item.NomeFuncionario = varNomeFuncionario
        item.NumeroProcesso = varNumeroProcesso
        item.RegistoManual = varRegistoManual
        item.Nif = varNif
        item.TipoMoeda = varTipoMoeda
        item.ValorReceber = varValorReceber
        item.Iban = varIban
        item.Bicswift = varBicswift
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Needed because the constructor called MarkNew. With IsNew False, Save writes to the row
        ' with this key instead of inserting a new one.
        item.IsNew = False

        ' Same user-name selection as in Insert.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If


    End Sub

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Position-based accessors. Each index must match the Columns.Add order in GetTableSchema; for
    ''' example, index 8 is ValorReceber because it is the ninth column added. Each read goes
    ''' through Schema, so the schema is built if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroBancoMultiMoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroBancoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property TipoMoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ValorReceberColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property BicswiftColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Column-name strings used by every property getter and setter, and usable with LoadByParam or
    ''' in queries. Each must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        ''' <summary>
        ''' Nif, Iban and Bicswift differ from their database names only in case, and these strings
        ''' keep the database spelling, such as "IBAN".
        ''' </summary>
        Public Shared Pk_FicheiroBancoMultiMoeda As String = "PK_FicheiroBancoMultiMoeda"
        Public Shared Fk_FicheiroBanco As String = "FK_FicheiroBanco"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeFuncionario As String = "NomeFuncionario"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared Nif As String = "NIF"
        Public Shared TipoMoeda As String = "TipoMoeda"
        Public Shared ValorReceber As String = "ValorReceber"
        Public Shared Iban As String = "IBAN"
        Public Shared Bicswift As String = "BICSWIFT"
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
