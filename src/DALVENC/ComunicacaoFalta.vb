' Maps one row of the dbo.ComunicacaoFaltas table, reached through the data provider named
' SubSonicProviderVencimentosP, onto a SubSonic ActiveRecord object. A single shared table
' description is built by GetTableSchema on the first constructor call or the first read of
' Schema. Every instance, every query from CreateQuery and every typed column accessor then reads
' that same description. Values are stored in the base record under the database column names held
' in the Columns structure, and typed properties convert them to Integer, Boolean, Date or String.
' For nullable columns, companion HasValue properties expose whether the stored value is null. The
' shared Insert and Update helpers fill a fresh instance from one argument per column and save it
' under the current user's name.
Option Strict Off

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Data
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.SqlClient

Namespace LorroTix.DALVENC
''' <summary>
''' Marked Serializable for runtime serialization of the whole object, while XML serialization goes
''' through the XmlAttribute names on each column property and skips every property marked
''' XmlIgnore.
''' </summary>
<Serializable> _
Public Class ComunicacaoFalta
    Inherits SubSonic.ActiveRecord(Of ComunicacaoFalta)
    ''' <summary>
    ''' Creates an unsaved record. SetSQLProps runs first so the shared schema exists before the
    ''' base class applies its defaults. MarkNew runs last so the object counts as a new row when it
    ''' is saved.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Lets the caller choose ForceDefaults over no defaults at all. When useDatabaseDefaults is
    ''' False, neither SetDefaults nor ForceDefaults runs, so columns stay unassigned until set.
    ''' MarkNew still runs in both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    ''' <summary>
    ''' Wraps the base SetDefaults so the parameterless constructor and both loading constructors
    ''' share one call.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    ''' <summary>
    ''' Loads an existing row by its key value. Defaults are applied first and then replaced by
    ''' whatever the load reads. Unlike the two constructors above, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    ''' <summary>
    ''' Loads the row where one column equals the given value. Pass columnName as a value from the
    ''' Columns structure, such as "FK_Funcionario", which uses the database spelling rather than
    ''' the property spelling. As with the key constructor, defaults are set first and MarkNew is
    ''' not called.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
    ''' <summary>
    ''' Shared entry point that each constructor and the Schema getter use to make sure the table
    ''' description exists. Once the base class reports the schema as initialised, repeated calls
    ''' only cost the check inside GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    ''' <summary>
    ''' Builds the shared table description lazily when BaseSchema is still Nothing. This lets
    ''' CreateQuery and the typed column properties work before any instance has been constructed.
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
    ''' Fills a new table description with 34 columns in a fixed order, stores it in BaseSchema and
    ''' registers it with the named provider under the table name. The order of the Add calls
    ''' matters: the typed column properties further down fetch columns by position. Inserting,
    ''' removing or moving a column here therefore shifts the index of every column after it. The
    ''' IsSchemaInitialized guard skips the whole build once the base class reports the schema as
    ''' set up.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            ' The table name given here, the provider name and the dbo schema name set below are
            ' the same strings used when the schema is registered at the end. The provider is
            ' looked up by name at build time, so it must be configured before the first instance
            ' or query is created.
            Dim TS As New TableSchema.Table("ComunicacaoFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            TS.Columns = New TableSchema.TableColumnCollection()
            TS.SchemaName = "dbo"
            Dim col As TableSchema.TableColumn

            ' Column 0, the key. AutoIncrement marks its value as supplied by the database on
            ' insert. This is the only column with IsNullable set to False.
            col = New TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "PK_ComunicacaoFaltas",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = True,
                .IsNullable = False,
                .IsPrimaryKey = True,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 1. Every column except the key is nullable. That is why each non-string
            ' property below comes paired with a HasValue property that reports whether the stored
            ' value is null.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "FK_Funcionario",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 2. AnsiString maps to a non-Unicode character type. MaxLength gives the
            ' declared length, 255 here, and it is 50 or 250 for some of the later strings.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "TipoFalta",
                .DataType = DbType.AnsiString,
                .MaxLength = 255,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 3, a second 255-character AnsiString.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "MotivoFalta",
                .DataType = DbType.AnsiString,
                .MaxLength = 255,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 4, the first date column. MaxLength is 0 for date, integer and boolean
            ' columns, where a length does not apply.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "DiaFalta",
                .DataType = DbType.DateTime,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Columns 5, 6 and 7 are three consecutive nullable integers, each exposed as a plain
            ' Integer with a HasValue companion.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "NumDias",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "Tempos",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "Horas",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 8, the first Boolean column. Its property reads a null value as False.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "MeioDia",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 9. Although the name suggests a time, it is stored as 255-character text and
            ' exposed as a String with no parsing.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "HoraDisciplina",
                .DataType = DbType.AnsiString,
                .MaxLength = 255,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 10, a nullable Boolean.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "EntregouPlano",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 11, a nullable integer. The property reads null as 0.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "IDFalta",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 12, the first of several 50-character AnsiString columns, along with columns
            ' 14, 15, 16 and 26.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "CedulaMedico",
                .DataType = DbType.AnsiString,
                .MaxLength = 50,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 13, a nullable integer. It sits between two string columns, and its typed
            ' accessor returns index 13.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "Convencao",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "NumConvencao",
                .DataType = DbType.AnsiString,
                .MaxLength = 50,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "Autorizacao",
                .DataType = DbType.AnsiString,
                .MaxLength = 50,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "Despacho",
                .DataType = DbType.AnsiString,
                .MaxLength = 50,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 17, a nullable date. Like every other date column, its property reads null as
            ' 1 January 1900.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "DataDespacho",
                .DataType = DbType.DateTime,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 18. MaxLength set to Integer.MaxValue marks this as an unbounded text column,
            ' unlike the 255, 250 and 50 limits on the other strings.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "Observacoes",
                .DataType = DbType.AnsiString,
                .MaxLength = Integer.MaxValue,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Columns 19 and 20 are nullable Booleans, read as False when null.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "SegFaltaDia",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "FaltaMarcadaSecretaria",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 21, a nullable integer.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "GrupoComunicacao",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 22, a nullable date.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "DataAutorizacao",
                .DataType = DbType.DateTime,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Column 23, a 255-character AnsiString.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "ObservacoesAutorizacao",
                .DataType = DbType.AnsiString,
                .MaxLength = 255,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Columns 24 and 25 carry the FK_ prefix in their names, but like column 1 they are
            ' described here only as nullable integers. IsForeignKey is False for them.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "FK_ClassificacaoFalta",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "FK_DocenteRecebeuPlano",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Columns 26 and 27 are a 50-character and a 255-character AnsiString.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "CSaudeCodigo",
                .DataType = DbType.AnsiString,
                .MaxLength = 50,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "CSaudeDescricao",
                .DataType = DbType.AnsiString,
                .MaxLength = 255,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            ' Columns 28 to 33 are three pairs of a nullable date followed by a 250-character
            ' name: CreatedOn/CreatedBy, ModifiedOn/ModifiedBy and DeletedOn/DeletedBy.
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "CreatedOn",
                .DataType = DbType.DateTime,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "CreatedBy",
                .DataType = DbType.AnsiString,
                .MaxLength = 250,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "ModifiedOn",
                .DataType = DbType.DateTime,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "ModifiedBy",
                .DataType = DbType.AnsiString,
                .MaxLength = 250,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "DeletedOn",
                .DataType = DbType.DateTime,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)
            col = New SubSonic.TableSchema.TableColumn(TS) With _
                {
                .ColumnName = "DeletedBy",
                .DataType = DbType.AnsiString,
                .MaxLength = 250,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }

            TS.Columns.Add(col)

            ' BaseSchema is assigned only after all 34 columns have been added, so Schema never
            ' returns a list that is still being filled in by this build.
            BaseSchema = TS
            'This makes it available to Subsonic without needing to manually Add it
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ComunicacaoFaltas", TS)
        End If
    End Sub
    ''' <summary>
    ''' Starts a SubSonic Query against this table. Reading Schema builds the table description
    ''' first if no instance has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#Region "Primary Key Properties"
    ''' <summary>
    ''' The key is read as a plain Integer rather than Integer?, because the schema never allows it
    ''' to be null. The setter is used by Update to say which row to overwrite.
    ''' </summary>
    <XmlAttribute("Pk_ComunicacaoFaltas")>
    Public Property Pk_ComunicacaoFaltas() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ComunicacaoFaltas)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ComunicacaoFaltas, value)
        End Set
    End Property
#End Region
#Region "Column Properties"
    ''' <summary>
    ''' A nullable integer exposed as a plain Integer. A null in the row reads as 0 through
    ''' GetValueOrDefault, so this getter alone cannot tell a missing value from a stored 0.
    ''' Fk_FuncionarioHasValue can. The setter always stores a non-null value.
    ''' </summary>
    <XmlAttribute("Fk_Funcionario")>
    Public Property Fk_Funcionario() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Funcionario).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Funcionario, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if Fk_Funcionario has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_FuncionarioHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Fk_Funcionario).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' Read before branching so the True case can see whether a value is already present.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.Fk_Funcionario)
            If Not value Then
                SetColumnValue(Columns.Fk_Funcionario, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.Fk_Funcionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion. The getter returns what GetColumnValue gives back
    ''' for the stored value, and the setter passes its argument, Nothing included, straight to
    ''' SetColumnValue.
    ''' </summary>
    <XmlAttribute("TipoFalta")>
    Public Property TipoFalta() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoFalta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoFalta, value)
        End Set
    End Property

    <XmlAttribute("MotivoFalta")>
    Public Property MotivoFalta() As String
        Get
            Return GetColumnValue(Of String)(Columns.MotivoFalta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MotivoFalta, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable date exposed as Date, with 1 January 1900 as the fallback for null. A row with no
    ''' DiaFalta reads as 1900-01-01, and so does a row that really stores that date.
    ''' DiaFaltaHasValue is what separates the two cases.
    ''' </summary>
    <XmlAttribute("DiaFalta")>
    Public Property DiaFalta() As Date
        Get
            Return GetColumnValue(Of Date?)(Columns.DiaFalta).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DiaFalta, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if DiaFalta has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property DiaFaltaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Date?)(Columns.DiaFalta).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null date stores 1900-01-01. DiaFalta then reads the same as
            ' before, but the column is no longer null.
            Dim haveValue = GetColumnValue(Of Date?)(Columns.DiaFalta)
            If Not value Then
                SetColumnValue(Columns.DiaFalta, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.DiaFalta, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Worked example: with NumDias null in the row, this returns 0 and NumDiasHasValue returns
    ''' False. After NumDias = 3, they return 3 and True. After NumDiasHasValue = False, they return
    ''' 0 and False again.
    ''' </summary>
    <XmlAttribute("NumDias")>
    Public Property NumDias() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.NumDias).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumDias, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if NumDias has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property NumDiasHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.NumDias).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way behaviour as the other HasValue setters. False clears the value, True
            ' with no value stores 0, and True with a value leaves that value alone.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.NumDias)
            If Not value Then
                SetColumnValue(Columns.NumDias, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.NumDias, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same null-to-0 reading as NumDias. Assigning this property never makes the
    ''' column null; only TemposHasValue = False does.
    ''' </summary>
    <XmlAttribute("Tempos")>
    Public Property Tempos() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Tempos).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Tempos, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if Tempos has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property TemposHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Tempos).HasValue)
        End Get
        Set(ByVal value As Boolean)
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.Tempos)
            If Not value Then
                SetColumnValue(Columns.Tempos, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.Tempos, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Another nullable integer read as 0 when null. A stored 0 and a missing value look the same
    ''' through this getter.
    ''' </summary>
    <XmlAttribute("Horas")>
    Public Property Horas() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Horas).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Horas, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if Horas has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property HorasHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Horas).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' Check the current value so that setting HorasHasValue to True never overwrites an
            ' existing number with 0.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.Horas)
            If Not value Then
                SetColumnValue(Columns.Horas, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.Horas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable bit exposed as Boolean. Null reads as False, the same as a stored False, so only
    ''' MeioDiaHasValue separates a value that was never recorded from a recorded False.
    ''' </summary>
    <XmlAttribute("MeioDia")>
    Public Property MeioDia() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.MeioDia).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.MeioDia, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if MeioDia has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property MeioDiaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Boolean?)(Columns.MeioDia).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' For Boolean columns, the placeholder stored when True is set on a null value is
            ' False. The getter's result does not change, but the column stops being null.
            Dim haveValue = GetColumnValue(Of Boolean?)(Columns.MeioDia)
            If Not value Then
                SetColumnValue(Columns.MeioDia, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.MeioDia, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain text column, with no conversion or validation of its contents.
    ''' </summary>
    <XmlAttribute("HoraDisciplina")>
    Public Property HoraDisciplina() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraDisciplina)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraDisciplina, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable Boolean, read as False when null. The setter stores whichever Boolean is given,
    ''' so after any assignment EntregouPlanoHasValue returns True.
    ''' </summary>
    <XmlAttribute("EntregouPlano")>
    Public Property EntregouPlano() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.EntregouPlano).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.EntregouPlano, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if EntregouPlano has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property EntregouPlanoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Boolean?)(Columns.EntregouPlano).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' Same pattern as MeioDiaHasValue: False clears the value, and True fills only a null
            ' value with False.
            Dim haveValue = GetColumnValue(Of Boolean?)(Columns.EntregouPlano)
            If Not value Then
                SetColumnValue(Columns.EntregouPlano, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.EntregouPlano, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable integer read as 0 when null. Use IDFaltaHasValue to tell a missing value apart
    ''' from 0.
    ''' </summary>
    <XmlAttribute("IDFalta")>
    Public Property IDFalta() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.IDFalta).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDFalta, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if IDFalta has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property IDFaltaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.IDFalta).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' The current value decides whether True writes the 0 placeholder or leaves the column
            ' as it is.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.IDFalta)
            If Not value Then
                SetColumnValue(Columns.IDFalta, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.IDFalta, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' 50-character text column, passed through without trimming or length checks in this property.
    ''' </summary>
    <XmlAttribute("CedulaMedico")>
    Public Property CedulaMedico() As String
        Get
            Return GetColumnValue(Of String)(Columns.CedulaMedico)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CedulaMedico, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable integer read as 0 when null.
    ''' </summary>
    <XmlAttribute("Convencao")>
    Public Property Convencao() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Convencao).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Convencao, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if Convencao has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property ConvencaoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Convencao).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True initialises it to 0 only if it is empty.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.Convencao)
            If Not value Then
                SetColumnValue(Columns.Convencao, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.Convencao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns up to 50 characters, including this one and the two properties below. Nothing
    ''' in these properties enforces the limit.
    ''' </summary>
    <XmlAttribute("NumConvencao")>
    Public Property NumConvencao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumConvencao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumConvencao, value)
        End Set
    End Property

    <XmlAttribute("Autorizacao")>
    Public Property Autorizacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Autorizacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Autorizacao, value)
        End Set
    End Property

    <XmlAttribute("Despacho")>
    Public Property Despacho() As String
        Get
            Return GetColumnValue(Of String)(Columns.Despacho)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Despacho, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable date read as 1900-01-01 when null, the same fallback used by every date property.
    ''' </summary>
    <XmlAttribute("DataDespacho")>
    Public Property DataDespacho() As Date
        Get
            Return GetColumnValue(Of Date?)(Columns.DataDespacho).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataDespacho, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if DataDespacho has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property DataDespachoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Date?)(Columns.DataDespacho).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' True on a null DataDespacho stores 1900-01-01, so the column stops being null while
            ' still reading as the fallback date.
            Dim haveValue = GetColumnValue(Of Date?)(Columns.DataDespacho)
            If Not value Then
                SetColumnValue(Columns.DataDespacho, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.DataDespacho, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property over the unbounded text column.
    ''' </summary>
    <XmlAttribute("Observacoes")>
    Public Property Observacoes() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable Boolean read as False when null.
    ''' </summary>
    <XmlAttribute("SegFaltaDia")>
    Public Property SegFaltaDia() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.SegFaltaDia).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.SegFaltaDia, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if SegFaltaDia has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property SegFaltaDiaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Boolean?)(Columns.SegFaltaDia).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' False stores Nothing, and True stores False only when no value is present.
            Dim haveValue = GetColumnValue(Of Boolean?)(Columns.SegFaltaDia)
            If Not value Then
                SetColumnValue(Columns.SegFaltaDia, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.SegFaltaDia, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable Boolean. Null and False read the same here, and FaltaMarcadaSecretariaHasValue
    ''' tells them apart.
    ''' </summary>
    <XmlAttribute("FaltaMarcadaSecretaria")>
    Public Property FaltaMarcadaSecretaria() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.FaltaMarcadaSecretaria).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.FaltaMarcadaSecretaria, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if FaltaMarcadaSecretaria has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property FaltaMarcadaSecretariaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Boolean?)(Columns.FaltaMarcadaSecretaria).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as the other Boolean HasValue setters: only a null value gets the False
            ' placeholder.
            Dim haveValue = GetColumnValue(Of Boolean?)(Columns.FaltaMarcadaSecretaria)
            If Not value Then
                SetColumnValue(Columns.FaltaMarcadaSecretaria, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.FaltaMarcadaSecretaria, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable integer read as 0 when null.
    ''' </summary>
    <XmlAttribute("GrupoComunicacao")>
    Public Property GrupoComunicacao() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.GrupoComunicacao).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.GrupoComunicacao, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if GrupoComunicacao has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property GrupoComunicacaoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.GrupoComunicacao).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' True fills a null GrupoComunicacao with 0. An existing group number is kept.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.GrupoComunicacao)
            If Not value Then
                SetColumnValue(Columns.GrupoComunicacao, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.GrupoComunicacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable date read as 1900-01-01 when null. Use DataAutorizacaoHasValue to know whether a
    ''' date was actually stored.
    ''' </summary>
    <XmlAttribute("DataAutorizacao")>
    Public Property DataAutorizacao() As Date
        Get
            Return GetColumnValue(Of Date?)(Columns.DataAutorizacao).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataAutorizacao, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if DataAutorizacao has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property DataAutorizacaoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Date?)(Columns.DataAutorizacao).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' True on a null DataAutorizacao stores 1900-01-01, and False clears it to null.
            Dim haveValue = GetColumnValue(Of Date?)(Columns.DataAutorizacao)
            If Not value Then
                SetColumnValue(Columns.DataAutorizacao, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.DataAutorizacao, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' 255-character text column with no HasValue companion.
    ''' </summary>
    <XmlAttribute("ObservacoesAutorizacao")>
    Public Property ObservacoesAutorizacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObservacoesAutorizacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ObservacoesAutorizacao, value)
        End Set
    End Property

    ''' <summary>
    ''' A nullable integer with an FK_ database name, read as 0 when null. A stored 0 and a null
    ''' look the same through this getter.
    ''' </summary>
    <XmlAttribute("Fk_ClassificacaoFalta")>
    Public Property Fk_ClassificacaoFalta() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_ClassificacaoFalta).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ClassificacaoFalta, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if Fk_ClassificacaoFalta has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_ClassificacaoFaltaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Fk_ClassificacaoFalta).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' The current value is checked so that True never replaces an existing classification
            ' number with 0.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.Fk_ClassificacaoFalta)
            If Not value Then
                SetColumnValue(Columns.Fk_ClassificacaoFalta, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.Fk_ClassificacaoFalta, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable integer read as 0 when null, like Fk_ClassificacaoFalta above.
    ''' </summary>
    <XmlAttribute("Fk_DocenteRecebeuPlano")>
    Public Property Fk_DocenteRecebeuPlano() As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_DocenteRecebeuPlano).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_DocenteRecebeuPlano, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if Fk_DocenteRecebeuPlano has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_DocenteRecebeuPlanoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Fk_DocenteRecebeuPlano).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' False stores Nothing, and True stores 0 only into a null column.
            Dim haveValue = GetColumnValue(Of Integer?)(Columns.Fk_DocenteRecebeuPlano)
            If Not value Then
                SetColumnValue(Columns.Fk_DocenteRecebeuPlano, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.Fk_DocenteRecebeuPlano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The two text columns with names starting CSaude are independent strings, 50 and 255
    ''' characters long. Nothing here keeps them in step with each other.
    ''' </summary>
    <XmlAttribute("CSaudeCodigo")>
    Public Property CSaudeCodigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.CSaudeCodigo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CSaudeCodigo, value)
        End Set
    End Property

    <XmlAttribute("CSaudeDescricao")>
    Public Property CSaudeDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.CSaudeDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CSaudeDescricao, value)
        End Set
    End Property

    ''' <summary>
    ''' The first of three date-and-name pairs. The date reads as 1900-01-01 when null. These
    ''' properties are ordinary setters, and nothing in this class fills them in automatically.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As Date
        Get
            Return GetColumnValue(Of Date?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if CreatedOn has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' True on a null CreatedOn stores 1900-01-01, and False clears it.
            Dim haveValue = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' 250-character name column, stored exactly as assigned.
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
    ''' A nullable date read as 1900-01-01 when null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As Date
        Get
            Return GetColumnValue(Of Date?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if ModifiedOn has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' Same date HasValue rule: only a null value is replaced by the 1900-01-01
            ' placeholder.
            Dim haveValue = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' 250-character name column.
    ''' </summary>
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
    ''' A nullable date read as 1900-01-01 when null. DeletedOnHasValue reports whether a date is
    ''' actually stored.
    ''' </summary>
    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn() As Date
        Get
            Return GetColumnValue(Of Date?)(Columns.DeletedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Indicates if DeletedOn has been assigned.
    ''' </summary>
    <XmlIgnore()>
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Date?)(Columns.DeletedOn).HasValue)
        End Get
        Set(ByVal value As Boolean)
            ' False makes DeletedOn null, and True on a null value stores 1900-01-01.
            Dim haveValue = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not haveValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' 250-character name column, the last of the 34 columns.
    ''' </summary>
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

    ''' <summary>
    ''' Creates and saves a new row from one argument per column. The key is left out because the
    ''' database supplies it. Every argument is a non-nullable type and goes through the typed
    ''' setters, so no column ends up null through this path. To insert a row with null columns,
    ''' build an instance directly and set the matching HasValue properties to False before saving.
    ''' </summary>
    Public Shared Sub Insert(varFk_Funcionario As Integer, _
                             varTipoFalta As String, _
                             varMotivoFalta As String, _
                             varDiaFalta As Date, _
                             varNumDias As Integer, _
                             varTempos As Integer, _
                             varHoras As Integer, _
                             varMeioDia As Boolean, _
                             varHoraDisciplina As String, _
                             varEntregouPlano As Boolean, _
                             varIDFalta As Integer, _
                             varCedulaMedico As String, _
                             varConvencao As Integer, _
                             varNumConvencao As String, _
                             varAutorizacao As String, _
                             varDespacho As String, _
                             varDataDespacho As Date, _
                             varObservacoes As String, _
                             varSegFaltaDia As Boolean, _
                             varFaltaMarcadaSecretaria As Boolean, _
                             varGrupoComunicacao As Integer, _
                             varDataAutorizacao As Date, _
                             varObservacoesAutorizacao As String, _
                             varFk_ClassificacaoFalta As Integer, _
                             varFk_DocenteRecebeuPlano As Integer, _
                             varCSaudeCodigo As String, _
                             varCSaudeDescricao As String, _
                             varCreatedOn As Date, _
                             varCreatedBy As String, _
                             varModifiedOn As Date, _
                             varModifiedBy As String, _
                             varDeletedOn As Date, _
                             varDeletedBy As String)
        ' The parameterless constructor applies defaults and marks the item new, so the Save at
        ' the end inserts a row. Each assignment below then replaces the corresponding default.
        Dim item As New ComunicacaoFalta()

        item.Fk_Funcionario = varFk_Funcionario
        item.TipoFalta = varTipoFalta
        item.MotivoFalta = varMotivoFalta
        item.DiaFalta = varDiaFalta
        item.NumDias = varNumDias
        item.Tempos = varTempos
        item.Horas = varHoras
        item.MeioDia = varMeioDia
        item.HoraDisciplina = varHoraDisciplina
        item.EntregouPlano = varEntregouPlano
        item.IDFalta = varIDFalta
        item.CedulaMedico = varCedulaMedico
        item.Convencao = varConvencao
        item.NumConvencao = varNumConvencao
        item.Autorizacao = varAutorizacao
        item.Despacho = varDespacho
        item.DataDespacho = varDataDespacho
        item.Observacoes = varObservacoes
        item.SegFaltaDia = varSegFaltaDia
        item.FaltaMarcadaSecretaria = varFaltaMarcadaSecretaria
        item.GrupoComunicacao = varGrupoComunicacao
        item.DataAutorizacao = varDataAutorizacao
        item.ObservacoesAutorizacao = varObservacoesAutorizacao
        item.Fk_ClassificacaoFalta = varFk_ClassificacaoFalta
        item.Fk_DocenteRecebeuPlano = varFk_DocenteRecebeuPlano
        item.CSaudeCodigo = varCSaudeCodigo
        item.CSaudeDescricao = varCSaudeDescricao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The user name passed to Save comes from the current web request when code runs inside
        ' one. Otherwise it comes from the thread's principal, which also covers callers with no
        ' request, such as a background task or a desktop client.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row whose key is varPk_ComunicacaoFaltas with one value per column. Nothing
    ''' is read from the database first, and every column is assigned from an argument. Columns
    ''' meant to stay unchanged, such as CreatedOn and CreatedBy, must therefore be passed with
    ''' their current values. As with Insert, no column can be set to null through this method.
    ''' </summary>
    Public Shared Sub Update(varPk_ComunicacaoFaltas As Integer, _
                             varFk_Funcionario As Integer, _
                             varTipoFalta As String, _
                             varMotivoFalta As String, _
                             varDiaFalta As Date, _
                             varNumDias As Integer, _
                             varTempos As Integer, _
                             varHoras As Integer, _
                             varMeioDia As Boolean, _
                             varHoraDisciplina As String, _
                             varEntregouPlano As Boolean, _
                             varIDFalta As Integer, _
                             varCedulaMedico As String, _
                             varConvencao As Integer, _
                             varNumConvencao As String, _
                             varAutorizacao As String, _
                             varDespacho As String, _
                             varDataDespacho As Date, _
                             varObservacoes As String, _
                             varSegFaltaDia As Boolean, _
                             varFaltaMarcadaSecretaria As Boolean, _
                             varGrupoComunicacao As Integer, _
                             varDataAutorizacao As Date, _
                             varObservacoesAutorizacao As String, _
                             varFk_ClassificacaoFalta As Integer, _
                             varFk_DocenteRecebeuPlano As Integer, _
                             varCSaudeCodigo As String, _
                             varCSaudeDescricao As String, _
                             varCreatedOn As Date, _
                             varCreatedBy As String, _
                             varModifiedOn As Date, _
                             varModifiedBy As String, _
                             varDeletedOn As Date, _
                             varDeletedBy As String)
        ' The constructor marks this fresh item as new. The IsNew assignment after the property
        ' copies reverses that.
        Dim item As New ComunicacaoFalta()

        ' The key has to be set so that Save knows which existing row these values belong to.
        item.Pk_ComunicacaoFaltas = varPk_ComunicacaoFaltas
        item.Fk_Funcionario = varFk_Funcionario
        item.TipoFalta = varTipoFalta
        item.MotivoFalta = varMotivoFalta
        item.DiaFalta = varDiaFalta
        item.NumDias = varNumDias
        item.Tempos = varTempos
        item.Horas = varHoras
        item.MeioDia = varMeioDia
        item.HoraDisciplina = varHoraDisciplina
        item.EntregouPlano = varEntregouPlano
        item.IDFalta = varIDFalta
        item.CedulaMedico = varCedulaMedico
        item.Convencao = varConvencao
        item.NumConvencao = varNumConvencao
        item.Autorizacao = varAutorizacao
        item.Despacho = varDespacho
        item.DataDespacho = varDataDespacho
        item.Observacoes = varObservacoes
        item.SegFaltaDia = varSegFaltaDia
        item.FaltaMarcadaSecretaria = varFaltaMarcadaSecretaria
        item.GrupoComunicacao = varGrupoComunicacao
        item.DataAutorizacao = varDataAutorizacao
        item.ObservacoesAutorizacao = varObservacoesAutorizacao
        item.Fk_ClassificacaoFalta = varFk_ClassificacaoFalta
        item.Fk_DocenteRecebeuPlano = varFk_DocenteRecebeuPlano
        item.CSaudeCodigo = varCSaudeCodigo
        item.CSaudeDescricao = varCSaudeDescricao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' This must come after the constructor, which marked the item new. Clearing IsNew makes
        ' Save treat the item as the existing row with the key set above, instead of inserting a
        ' second row.
        item.IsNew = False

        ' The saving user's name is resolved in the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"
    ''' <summary>
    ''' The typed accessors return schema columns by position, matching the Add order in
    ''' GetTableSchema: index 0 is PK_ComunicacaoFaltas and index 33 is DeletedBy. Each read goes
    ''' through Schema, so the first call builds the table description if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ComunicacaoFaltasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1, because FK_Funcionario is the second column added, right after the key.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TipoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property MotivoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4, because DiaFalta is the fifth column added, after the key, FK_Funcionario,
    ''' TipoFalta and MotivoFalta.
    ''' </summary>
    Public Shared ReadOnly Property DiaFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NumDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property TemposColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property HorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Index 8, the first Boolean column in the Add order.
    ''' </summary>
    Public Shared ReadOnly Property MeioDiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property HoraDisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property EntregouPlanoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Index 11, the IDFalta column.
    ''' </summary>
    Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CedulaMedicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ConvencaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property NumConvencaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property AutorizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property DespachoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Index 17, the DataDespacho date column.
    ''' </summary>
    Public Shared ReadOnly Property DataDespachoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Index 18, the unbounded text column.
    ''' </summary>
    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property SegFaltaDiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property FaltaMarcadaSecretariaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property GrupoComunicacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property DataAutorizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacoesAutorizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 24 and 25 point at the two FK_ integer columns that follow ObservacoesAutorizacao.
    ''' </summary>
    Public Shared ReadOnly Property Fk_ClassificacaoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocenteRecebeuPlanoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property CSaudeCodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property CSaudeDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    ''' <summary>
    ''' Index 28 begins the three date-and-name pairs, which run through index 33.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    ''' <summary>
    ''' Index 33 is the last of the 34 columns. A column added at the end of GetTableSchema would
    ''' take index 34 and would need its own accessor.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

#End Region
#Region "Columns Struct"

    ''' <summary>
    ''' Database column names as strings, used as keys for every GetColumnValue and SetColumnValue
    ''' call above. Each value equals the ColumnName given to that column in GetTableSchema. The
    ''' field names follow the property spelling, so Fk_Funcionario holds "FK_Funcionario" and
    ''' Pk_ComunicacaoFaltas holds "PK_ComunicacaoFaltas".
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field
        ''' fulfils that requirement. All the names below are Shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The key column name keeps the upper-case PK prefix of the database. The same string is
        ''' what the key constructor and Update rely on to find the row.
        ''' </summary>
        Public Shared Pk_ComunicacaoFaltas As String = "PK_ComunicacaoFaltas"
        Public Shared Fk_Funcionario As String = "FK_Funcionario"
        Public Shared TipoFalta As String = "TipoFalta"
        Public Shared MotivoFalta As String = "MotivoFalta"
        Public Shared DiaFalta As String = "DiaFalta"
        Public Shared NumDias As String = "NumDias"
        Public Shared Tempos As String = "Tempos"
        Public Shared Horas As String = "Horas"
        Public Shared MeioDia As String = "MeioDia"
        Public Shared HoraDisciplina As String = "HoraDisciplina"
        Public Shared EntregouPlano As String = "EntregouPlano"
        Public Shared IDFalta As String = "IDFalta"
        Public Shared CedulaMedico As String = "CedulaMedico"
        Public Shared Convencao As String = "Convencao"
        Public Shared NumConvencao As String = "NumConvencao"
        Public Shared Autorizacao As String = "Autorizacao"
        Public Shared Despacho As String = "Despacho"
        Public Shared DataDespacho As String = "DataDespacho"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared SegFaltaDia As String = "SegFaltaDia"
        Public Shared FaltaMarcadaSecretaria As String = "FaltaMarcadaSecretaria"
        Public Shared GrupoComunicacao As String = "GrupoComunicacao"
        Public Shared DataAutorizacao As String = "DataAutorizacao"
        Public Shared ObservacoesAutorizacao As String = "ObservacoesAutorizacao"
        ''' <summary>
        ''' Like FK_Funcionario and FK_DocenteRecebeuPlano, this value keeps the upper-case FK
        ''' prefix, while the property and its XmlAttribute are spelled Fk_.
        ''' </summary>
        Public Shared Fk_ClassificacaoFalta As String = "FK_ClassificacaoFalta"
        Public Shared Fk_DocenteRecebeuPlano As String = "FK_DocenteRecebeuPlano"
        Public Shared CSaudeCodigo As String = "CSaudeCodigo"
        Public Shared CSaudeDescricao As String = "CSaudeDescricao"
        ''' <summary>
        ''' The six names from here to the end match columns 28 to 33 in the same order.
        ''' </summary>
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
