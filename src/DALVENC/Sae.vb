' Maps the Sae table onto a SubSonic ActiveRecord with the same lifecycle as
' RequisicaoFundosValore: every constructor and the Schema property first make sure one shared
' table description exists and is registered with the SubSonicProviderVencimentosP provider. The
' auto-increment primary key ID comes first, followed by eight nullable columns: the text column
' Nome of up to 80 characters, a numeric Valor, and the integer columns NumMecan, Dia, Mes, Ano,
' DiasParciais and DiasSegurosNFE. Each nullable column has a typed property read without a
' fallback and a read-only HasValue flag that reports NULL, and the typed column accessors fetch
' columns by their position in the schema.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALVENC

     <Serializable()>
Partial Public Class Sae
    Inherits ActiveRecord(Of Sae)

#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Creates a blank new record: schema first so column lookups work, then the base defaults,
    ''' then MarkNew so a later Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults; ForceDefaults runs only when useDatabaseDefaults is True, and the row is
    ''' marked new either way.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the parameterless and loading constructors so both apply defaults the same way.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied before LoadByKey so the loaded row's values replace them; the key is
    ''' compared with the primary key column ID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column; columnName needs to name a column defined in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' GetTableSchema does the work only while IsSchemaInitialized is false, so each constructor
    ''' can call this first.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Builds the schema on first use, so shared callers such as the typed column accessors work
    ''' before any Sae instance exists.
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
    ''' The order of the Add calls fixes each column's index for the typed column accessors; here ID
    ''' is added first, whereas RequisicaoFundosValore adds it last.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tbl As TableSchema.Table = New TableSchema.Table("Sae", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"
            'columns

            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' The database generates ID, which is the table's only primary key and only
            ' non-nullable column.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            colvarId.DefaultSetting = ""
            tbl.Columns.Add(colvarId)

            Dim colvarNumMecan As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNumMecan.ColumnName = "NumMecan"
            colvarNumMecan.DataType = DbType.Int32
            colvarNumMecan.MaxLength = 0
            colvarNumMecan.AutoIncrement = False
            ' NumMecan and every column after it is nullable, not a key, not auto increment and
            ' not read only.
            colvarNumMecan.IsNullable = True
            colvarNumMecan.IsPrimaryKey = False
            colvarNumMecan.IsForeignKey = False
            colvarNumMecan.IsReadOnly = False
            colvarNumMecan.DefaultSetting = ""
            colvarNumMecan.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarNumMecan)

            Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNome.ColumnName = "Nome"
            colvarNome.DataType = DbType.String
            ' Nome is the only String column and is limited to 80 characters; the integer columns
            ' keep MaxLength 0.
            colvarNome.MaxLength = 80
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = True
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False
            colvarNome.DefaultSetting = ""
            colvarNome.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarNome)

            Dim colvarDia As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDia.ColumnName = "Dia"
            colvarDia.DataType = DbType.Int32
            colvarDia.MaxLength = 0
            colvarDia.AutoIncrement = False
            ' Dia, Mes and Ano are separate nullable Int32 columns, so each can be NULL on its
            ' own.
            colvarDia.IsNullable = True
            colvarDia.IsPrimaryKey = False
            colvarDia.IsForeignKey = False
            colvarDia.IsReadOnly = False
            colvarDia.DefaultSetting = ""
            colvarDia.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarDia)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            colvarMes.DefaultSetting = ""
            colvarMes.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarMes)

            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            colvarAno.DefaultSetting = ""
            colvarAno.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarAno)

            Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarValor.ColumnName = "Valor"
            ' The Valor property exchanges this column's value as Double.
            colvarValor.DataType = DbType.VarNumeric
            colvarValor.MaxLength = 1000000000
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            colvarValor.DefaultSetting = ""
            colvarValor.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarValor)

            Dim colvarDiasParciais As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDiasParciais.ColumnName = "DiasParciais"
            colvarDiasParciais.DataType = DbType.Int32
            colvarDiasParciais.MaxLength = 0
            colvarDiasParciais.AutoIncrement = False
            colvarDiasParciais.IsNullable = True
            colvarDiasParciais.IsPrimaryKey = False
            colvarDiasParciais.IsForeignKey = False
            colvarDiasParciais.IsReadOnly = False
            colvarDiasParciais.DefaultSetting = ""
            colvarDiasParciais.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarDiasParciais)

            Dim colvarDiasSegurosNFE As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDiasSegurosNFE.ColumnName = "DiasSegurosNFE"
            colvarDiasSegurosNFE.DataType = DbType.Int32
            colvarDiasSegurosNFE.MaxLength = 0
            colvarDiasSegurosNFE.AutoIncrement = False
            colvarDiasSegurosNFE.IsNullable = True
            colvarDiasSegurosNFE.IsPrimaryKey = False
            colvarDiasSegurosNFE.IsForeignKey = False
            colvarDiasSegurosNFE.IsReadOnly = False
            colvarDiasSegurosNFE.DefaultSetting = ""
            colvarDiasSegurosNFE.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarDiasSegurosNFE)

            ' From here on Schema returns this table instead of rebuilding it.
            BaseSchema = tbl
            'add this schema to the provider
            'so we can query it later
            SubSonic.DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Sae", tbl)
        End If
    End Sub

#End Region

#Region " Props "
    ''' <summary>
    ''' Plain Integer read because ID is declared non-nullable; no IdHasValue is paired with it.
    ''' </summary>
    <XmlAttribute("Id")>
    Public Property Id As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' Read as plain Integer with no fallback of its own, so what a NULL column yields is left to
    ''' GetColumnValue; NumMecanHasValue is the way to detect NULL.
    ''' </summary>
    <XmlAttribute("NumMecan")> _
    Public Property NumMecan() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.NumMecan)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumMecan, value)
        End Set
    End Property

    ''' <summary>
    ''' Read-only flag: the column is read as Integer?, so NULL comes back as Nothing and the flag
    ''' is False.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property NumMecanHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.NumMecan) IsNot Nothing)
        End Get
    End Property


    ''' <summary>
    ''' Returned as String without a fallback; NomeHasValue is True whenever this getter's value is
    ''' not Nothing.
    ''' </summary>
    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property NomeHasValue() As Boolean
        Get
            Return (GetColumnValue(Of String)(Columns.Nome) IsNot Nothing)
        End Get
    End Property


    ''' <summary>
    ''' Same shape as NumMecan: plain Integer read here, with the NULL check in DiaHasValue.
    ''' </summary>
    <XmlAttribute("Dia")> _
    Public Property Dia() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Dia)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Dia, value)
        End Set
    End Property

    ''' <summary>
    ''' Reading through Integer? is what lets a NULL Dia show up as Nothing here.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property DiaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Dia) IsNot Nothing)
        End Get
    End Property


    ''' <summary>
    ''' Mes follows the NumMecan pattern; MesHasValue reports NULL.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Mes)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property MesHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Mes) IsNot Nothing)
        End Get
    End Property


    ''' <summary>
    ''' Ano follows the same pattern; the setter always writes a non-null Integer.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Ano)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property AnoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.Ano) IsNot Nothing)
        End Get
    End Property


    ''' <summary>
    ''' Double on both get and set; ValorHasValue reads through Double? to detect NULL.
    ''' </summary>
    <XmlAttribute("Valor")> _
    Public Property Valor() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.Valor)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Read as Double?, so a NULL Valor makes this False.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Double?)(Columns.Valor) IsNot Nothing)
        End Get
    End Property

    ''' <summary>
    ''' DiasParciais follows the Integer pattern, with DiasParciaisHasValue as its NULL check.
    ''' </summary>
    <XmlAttribute("DiasParciais")> _
    Public Property DiasParciais() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.DiasParciais)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiasParciais, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property DiasParciaisHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.DiasParciais) IsNot Nothing)
        End Get
    End Property

    ''' <summary>
    ''' This is the last property, backed by the ninth schema column at index 8.
    ''' </summary>
    <XmlAttribute("DiasSegurosNFE")> _
    Public Property DiasSegurosNFE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.DiasSegurosNFE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiasSegurosNFE, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property DiasSegurosNFEHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Integer?)(Columns.DiasSegurosNFE) IsNot Nothing)
        End Get
    End Property

#End Region

#Region " Typed Columns "


    ''' <summary>
    ''' Index 0 because ID is added first in GetTableSchema; each accessor below follows the Add
    ''' order, so reordering those calls would shift what they return.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' NumMecan follows ID, so it is index 1.
    ''' </summary>
    Public Shared ReadOnly Property NumMecanColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    ''' <summary>
    ''' Valor is the seventh column added, hence index 6.
    ''' </summary>
    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property DiasParciaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DiasSegurosNFEColumn() As TableSchema.TableColumn
        Get
            ' DiasSegurosNFE is the last column added, at index 8.
            Return Schema.Columns(8)
        End Get
    End Property

#End Region

#Region " Columns Struct "
    ''' <summary>
    ''' Column names passed as keys to GetColumnValue and SetColumnValue by the properties above.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Id As String = "Id"
        Public Shared NumMecan As String = "NumMecan"
        Public Shared Nome As String = "Nome"
        Public Shared Dia As String = "Dia"
        Public Shared Mes As String = "Mes"
        Public Shared Ano As String = "Ano"
        Public Shared Valor As String = "Valor"
        Public Shared DiasParciais As String = "DiasParciais"
        Public Shared DiasSegurosNFE As String = "DiasSegurosNFE"
    End Structure
#End Region

End Class

End Namespace
