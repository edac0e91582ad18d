' Maps one row of the E_EmailAniversario database table onto a SubSonic ActiveRecord object. The
' table schema is built once, stored in the base class and registered with the named data provider
' so that queries and saves can find it. Every constructor first makes sure the schema exists,
' then either applies defaults and marks the record new, or loads an existing row by key or by a
' column value. Typed properties read and write column values by the names in the nested Columns
' structure, and nullable columns expose a non-null value plus a companion HasValue flag. Shared
' Insert and Update methods build a record from arguments and save it under the current identity
' name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed record class for the E_EmailAniversario table.
''' </summary>
<Serializable()> _
Public Class E_EmailAniversario
    Inherits ActiveRecord(Of E_EmailAniversario)
#Region "Constructors"
    ''' <summary>
    ''' Builds a fresh record. SetSQLProps runs first in every constructor so the shared schema
    ''' exists before any column value is touched, and MarkNew comes last so the state set by
    ''' defaults does not count as loaded data.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
    ''' useDatabaseDefaults is False, no defaults of any kind are applied before the record is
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
    ''' Wraps the base SetDefaults so the parameterless and loading constructors share one defaults
    ''' step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first, then loads through the base class the row whose key equals keyID.
    ''' MarkNew is not called here, so the record is not flagged new by this constructor.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue. Passing one of the Columns structure names
    ''' keeps the name in step with the schema built below.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region
#Region "Default Settings"
    ''' <summary>
    ''' Protected and Shared, so the constructors and the Schema accessor all reach schema building
    ''' through one entry point. GetTableSchema guards against building it twice.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
#Region "Schema Accessor"
    ''' <summary>
    ''' Lazily builds the schema on first access, so shared callers such as CreateQuery and the
    ''' typed column properties work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' A null BaseSchema means GetTableSchema has not yet run for this table, so it is
            ' triggered here before returning.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Defines every column in a fixed order, then publishes the result to BaseSchema and to the
    ''' provider. The order of the Columns.Add calls is the index order the typed column properties
    ''' below rely on, so inserting or reordering a column here shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The whole build is skipped once the base class reports the schema as initialized, so
        ' repeated constructor calls do no extra work.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("E_EmailAniversario", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPkEmailAniversario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkEmailAniversario.ColumnName = "PK_EmailAniversario"
            colvarPkEmailAniversario.DataType = DbType.Int32
            colvarPkEmailAniversario.MaxLength = 0
            colvarPkEmailAniversario.AutoIncrement = True
            colvarPkEmailAniversario.IsNullable = False
            colvarPkEmailAniversario.IsPrimaryKey = True
            colvarPkEmailAniversario.IsForeignKey = False
            colvarPkEmailAniversario.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkEmailAniversario)

            ' A nullable integer with no foreign key flag in this schema. The Fk_Pessoal property
            ' maps a null here to 0.
            Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkPessoal)

            ' The three address columns, EmailDe, EmailCC and EmailPara, are ANSI strings capped
            ' at 100 characters each.
            Dim colvarEmailDe As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailDe.ColumnName = "EmailDe"
            colvarEmailDe.DataType = DbType.AnsiString
            colvarEmailDe.MaxLength = 100
            colvarEmailDe.AutoIncrement = False
            colvarEmailDe.IsNullable = True
            colvarEmailDe.IsPrimaryKey = False
            colvarEmailDe.IsForeignKey = False
            colvarEmailDe.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailDe)

            Dim colvarEmailCC As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailCC.ColumnName = "EmailCC"
            colvarEmailCC.DataType = DbType.AnsiString
            colvarEmailCC.MaxLength = 100
            colvarEmailCC.AutoIncrement = False
            colvarEmailCC.IsNullable = True
            colvarEmailCC.IsPrimaryKey = False
            colvarEmailCC.IsForeignKey = False
            colvarEmailCC.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailCC)

            Dim colvarEmailPara As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmailPara.ColumnName = "EmailPara"
            colvarEmailPara.DataType = DbType.AnsiString
            colvarEmailPara.MaxLength = 100
            colvarEmailPara.AutoIncrement = False
            colvarEmailPara.IsNullable = True
            colvarEmailPara.IsPrimaryKey = False
            colvarEmailPara.IsForeignKey = False
            colvarEmailPara.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmailPara)

            Dim colvarDia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDia.ColumnName = "Dia"
            colvarDia.DataType = DbType.DateTime
            colvarDia.MaxLength = 0
            colvarDia.AutoIncrement = False
            colvarDia.IsNullable = True
            colvarDia.IsPrimaryKey = False
            colvarDia.IsForeignKey = False
            colvarDia.IsReadOnly = False
            schemaTable.Columns.Add(colvarDia)

            ' A nullable boolean, so the column can hold true, false or no recorded outcome at
            ' all.
            Dim colvarEnvioComSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEnvioComSucesso.ColumnName = "EnvioComSucesso"
            colvarEnvioComSucesso.DataType = DbType.Boolean
            colvarEnvioComSucesso.MaxLength = 0
            colvarEnvioComSucesso.AutoIncrement = False
            colvarEnvioComSucesso.IsNullable = True
            colvarEnvioComSucesso.IsPrimaryKey = False
            colvarEnvioComSucesso.IsForeignKey = False
            colvarEnvioComSucesso.IsReadOnly = False
            schemaTable.Columns.Add(colvarEnvioComSucesso)

            ' The widest text column, at 5000 ANSI characters. Every other text column in this
            ' table allows 100 or 250.
            Dim colvarErroEnvio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarErroEnvio.ColumnName = "ErroEnvio"
            colvarErroEnvio.DataType = DbType.AnsiString
            colvarErroEnvio.MaxLength = 5000
            colvarErroEnvio.AutoIncrement = False
            colvarErroEnvio.IsNullable = True
            colvarErroEnvio.IsPrimaryKey = False
            colvarErroEnvio.IsForeignKey = False
            colvarErroEnvio.IsReadOnly = False
            schemaTable.Columns.Add(colvarErroEnvio)

            ' Six audit columns follow: three nullable DateTime stamps, each paired with a
            ' 250-character ANSI user name column.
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

            ' BaseSchema is assigned before provider registration, so from here on the Schema
            ' accessor returns this table without rebuilding it.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("E_EmailAniversario", schemaTable)
        End If
    End Sub
#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, which guarantees the table definition is built
    ''' before the query is created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
#Region "Properties"
    ''' <summary>
    ''' Setting the key only changes the in-memory value. Update relies on this, together with IsNew
    ''' False, to target an existing row.
    ''' </summary>
    <XmlAttribute("Pk_EmailAniversario")> _
    Public Property Pk_EmailAniversario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EmailAniversario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EmailAniversario, value)
        End Set
    End Property
    ''' <summary>
    ''' A stored null and a stored 0 both read as 0 here. Fk_PessoalHasValue is the only way to tell
    ''' them apart.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' Reads the column as Nullable(Of Integer) rather than Integer, so a database null
            ' does not have to be converted to a plain integer.
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Marked XmlIgnore, so only the value property is serialized. Setting False writes null;
    ''' setting True writes 0, but only when the column is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            Else
                ' Leaving an existing value alone means setting True twice never overwrites real
                ' data. For example, a stored 42 stays 42.
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text columns have no HasValue companion, and the getter substitutes nothing for null, unlike
    ''' the numeric, date and boolean properties.
    ''' </summary>
    <XmlAttribute("EmailDe")>
    Public Property EmailDe() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailDe)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailDe, value)
        End Set
    End Property

    <XmlAttribute("EmailCC")>
    Public Property EmailCC() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailCC)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailCC, value)
        End Set
    End Property
    <XmlAttribute("EmailPara")>
    Public Property EmailPara() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailPara)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailPara, value)
        End Set
    End Property
    ''' <summary>
    ''' A null Dia reads as 1 January 1900, not DateTime.MinValue. For example, a row with Dia null
    ''' returns that date while DiaHasValue returns False.
    ''' </summary>
    <XmlAttribute("Dia")>
    Public Property Dia() As DateTime
        Get
            Dim result As DateTime
            ' Reading through Nullable(Of DateTime) is what lets the null case be detected and
            ' replaced below.
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Dia)
            If Not val.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = val.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Dia, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null Dia stores 1 January 1900, the same date the getter substitutes, so
    ''' reading Dia gives the same result before and after. Setting False writes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DiaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.Dia).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.Dia)
            If Not value Then
                SetColumnValue(Columns.Dia, Nothing)
            Else
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.Dia, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, so an unrecorded outcome looks like a failed one. Use
    ''' EnvioComSucessoHasValue to distinguish the two.
    ''' </summary>
    <XmlAttribute("EnvioComSucesso")>
    Public Property EnvioComSucesso() As Boolean
        Get
            Dim val As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
            If Not val.HasValue Then
                Return False
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.EnvioComSucesso, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null column stores False, matching what the getter already returns for
    ''' null. A stored True or False is left unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EnvioComSucessoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
            If Not value Then
                SetColumnValue(Columns.EnvioComSucesso, Nothing)
            Else
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.EnvioComSucesso, False)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Plain pass-through for the 5000-character column. No length check is made here before the
    ''' value is assigned.
    ''' </summary>
    <XmlAttribute("ErroEnvio")>
    Public Property ErroEnvio() As String
        Get
            Return GetColumnValue(Of String)(Columns.ErroEnvio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ErroEnvio, value)
        End Set
    End Property
    ''' <summary>
    ''' CreatedOn, ModifiedOn and DeletedOn follow the Dia pattern: null reads as 1 January 1900,
    ''' and a HasValue companion tells a real value from the substitute.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not val.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = val.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null CreatedOn stores 1 January 1900, not the current time. Setting False
    ''' writes null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Insert and Update fill CreatedBy and the other user name columns only from their own
    ''' arguments. The identity name is passed to Save separately.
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
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not val.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = val.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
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
    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn() As DateTime
        Get
            Dim result As DateTime
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not val.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = val.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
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
#Region "Methods"
    ''' <summary>
    ''' Creates and saves a new row from the arguments. Every value parameter is non-nullable, so
    ''' this method cannot store null in Fk_Pessoal, Dia, EnvioComSucesso or the audit dates. For
    ''' example, passing 0 for varFk_Pessoal stores 0, not null. The key is not set and is left to
    ''' the auto-increment column.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varEmailDe As String, ByVal varEmailCC As String, ByVal varEmailPara As String, ByVal varDia As DateTime, ByVal varEnvioComSucesso As Boolean, ByVal varErroEnvio As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor marks the record new, which makes the Save below an
        ' insert.
        Dim ent As New E_EmailAniversario()

        ent.Fk_Pessoal = varFk_Pessoal
        ent.EmailDe = varEmailDe
        ent.EmailCC = varEmailCC
        ent.EmailPara = varEmailPara
        ent.Dia = varDia
        ent.EnvioComSucesso = varEnvioComSucesso
        ent.ErroEnvio = varErroEnvio
        ent.CreatedOn = varCreatedOn
        ent.CreatedBy = varCreatedBy
        ent.ModifiedOn = varModifiedOn
        ent.ModifiedBy = varModifiedBy
        ent.DeletedOn = varDeletedOn
        ent.DeletedBy = varDeletedBy

        ' Inside a web request, the request user's identity name is passed to Save. Outside one,
        ' the current thread principal's identity name is used instead.
        If HttpContext.Current IsNot Nothing Then
            ent.Save(HttpContext.Current.User.Identity.Name)
        Else
            ent.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all thirteen non-key columns of the row whose key is varPk_EmailAniversario,
    ''' without loading the row first. Every argument, including the creation audit values, replaces
    ''' what is stored, and the same non-nullable rule as Insert applies.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EmailAniversario As Integer, ByVal varFk_Pessoal As Integer, ByVal varEmailDe As String, ByVal varEmailCC As String, ByVal varEmailPara As String, ByVal varDia As DateTime, ByVal varEnvioComSucesso As Boolean, ByVal varErroEnvio As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' A blank record is built rather than loaded, so any column not assigned below would be
        ' saved with whatever the constructor's defaults left in it.
        Dim ent As New E_EmailAniversario()

        ent.Pk_EmailAniversario = varPk_EmailAniversario
        ent.Fk_Pessoal = varFk_Pessoal
        ent.EmailDe = varEmailDe
        ent.EmailCC = varEmailCC
        ent.EmailPara = varEmailPara
        ent.Dia = varDia
        ent.EnvioComSucesso = varEnvioComSucesso
        ent.ErroEnvio = varErroEnvio
        ent.CreatedOn = varCreatedOn
        ent.CreatedBy = varCreatedBy
        ent.ModifiedOn = varModifiedOn
        ent.ModifiedBy = varModifiedBy
        ent.DeletedOn = varDeletedOn
        ent.DeletedBy = varDeletedBy
        ' Without this, the record built by the parameterless constructor stays marked new, and
        ' Save would insert a row instead of updating the existing one.
        ent.IsNew = False
        ' Same identity choice as Insert: the web request user when a request exists, otherwise
        ' the thread principal.
        If HttpContext.Current IsNot Nothing Then
            ent.Save(HttpContext.Current.User.Identity.Name)
        Else
            ent.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
#Region "Typed Columns"
    ''' <summary>
    ''' Indexes follow the Add order in GetTableSchema: the key at 0, Fk_Pessoal at 1, and so on up
    ''' to DeletedBy at 13. Reordering columns there requires renumbering these.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EmailAniversarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property EmailDeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property EmailCCColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property EmailParaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    ''' <summary>
    ''' Dia is the sixth column added in GetTableSchema, hence index 5.
    ''' </summary>
    Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property EnvioComSucessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property ErroEnvioColumn() As TableSchema.TableColumn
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
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Column names used as keys by every property getter and setter. Each string must equal the
    ''' ColumnName set in GetTableSchema, including the capitalized PK_ and FK_ prefixes, while the
    ''' field names keep the property spelling.
    ''' </summary>
    Public Structure Columns


        Public x As Integer
        Public Shared Pk_EmailAniversario As String = "PK_EmailAniversario"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared EmailDe As String = "EmailDe"
        Public Shared EmailCC As String = "EmailCC"
        Public Shared EmailPara As String = "EmailPara"
        Public Shared Dia As String = "Dia"
        Public Shared EnvioComSucesso As String = "EnvioComSucesso"
        Public Shared ErroEnvio As String = "ErroEnvio"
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
