Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALMISI
''' <summary>
''' This is an ActiveRecord class which wraps the Freguesias_MISI table (written with the columns its callers use).
''' </summary>
<Serializable()> _
Public Class Freguesias_Misi
    Inherits ActiveRecord(Of Freguesias_Misi)

    ''' <summary>
    ''' Creates a new record without a SetDefaults call. MarkNew makes a later save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Builds the schema if needed, then loads the row whose PK_FreguesiasMISI equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by another column, for example New Freguesias_Misi("CodFreg", code). columnName should
    ''' be one of the Columns strings.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        ' Both the constructors and Schema reach the one-time schema build through this method.
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first access if no instance has done so yet.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Later calls return here, which keeps one schema and one provider registration per type.
        If IsSchemaInitialized Then Return
        ' The table name "Freguesias_MISI" is used both here and in AddSchema below, and the two
        ' must stay equal.
        Dim schema As New TableSchema.Table("Freguesias_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"

        Dim colvarPk_FreguesiasMISI As New TableSchema.TableColumn(schema)
        colvarPk_FreguesiasMISI.ColumnName = "PK_FreguesiasMISI"
        colvarPk_FreguesiasMISI.DataType = DbType.Int32
        colvarPk_FreguesiasMISI.MaxLength = 0
        ' The key is assigned by the database on insert.
        colvarPk_FreguesiasMISI.AutoIncrement = True
        colvarPk_FreguesiasMISI.IsNullable = False
        colvarPk_FreguesiasMISI.IsPrimaryKey = True
        schema.Columns.Add(colvarPk_FreguesiasMISI)

        Dim colvarCodFreg As New TableSchema.TableColumn(schema)
        colvarCodFreg.ColumnName = "CodFreg"
        colvarCodFreg.DataType = DbType.AnsiString
        ' The schema sets 10 ANSI characters as the maximum length of CodFreg.
        colvarCodFreg.MaxLength = 10
        colvarCodFreg.AutoIncrement = False
        colvarCodFreg.IsNullable = True
        colvarCodFreg.IsPrimaryKey = False
        schema.Columns.Add(colvarCodFreg)

        Dim colvarFreguesia As New TableSchema.TableColumn(schema)
        colvarFreguesia.ColumnName = "Freguesia"
        colvarFreguesia.DataType = DbType.AnsiString
        ' Freguesia, FreguesiaAscii and Observacoes each allow up to 255 ANSI characters and may
        ' be null.
        colvarFreguesia.MaxLength = 255
        colvarFreguesia.AutoIncrement = False
        colvarFreguesia.IsNullable = True
        colvarFreguesia.IsPrimaryKey = False
        schema.Columns.Add(colvarFreguesia)

        Dim colvarFreguesiaAscii As New TableSchema.TableColumn(schema)
        colvarFreguesiaAscii.ColumnName = "FreguesiaAscii"
        colvarFreguesiaAscii.DataType = DbType.AnsiString
        colvarFreguesiaAscii.MaxLength = 255
        colvarFreguesiaAscii.AutoIncrement = False
        colvarFreguesiaAscii.IsNullable = True
        colvarFreguesiaAscii.IsPrimaryKey = False
        schema.Columns.Add(colvarFreguesiaAscii)

        Dim colvarObservacoes As New TableSchema.TableColumn(schema)
        colvarObservacoes.ColumnName = "Observacoes"
        colvarObservacoes.DataType = DbType.AnsiString
        colvarObservacoes.MaxLength = 255
        colvarObservacoes.AutoIncrement = False
        colvarObservacoes.IsNullable = True
        colvarObservacoes.IsPrimaryKey = False
        schema.Columns.Add(colvarObservacoes)

        BaseSchema = schema
        ' Registers the schema under the table's own name so the SubSonicProviderMISI provider can
        ' resolve it.
        DataService.Providers("SubSonicProviderMISI").AddSchema("Freguesias_MISI", schema)
    End Sub

    <XmlAttribute("Pk_FreguesiasMISI")> _
    Public Property Pk_FreguesiasMISI() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FreguesiasMISI)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FreguesiasMISI, value)
        End Set
    End Property

    <XmlAttribute("CodFreg")> _
    Public Property CodFreg() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodFreg)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodFreg, value)
        End Set
    End Property

    <XmlAttribute("Freguesia")> _
    Public Property Freguesia() As String
        Get
            Return GetColumnValue(Of String)(Columns.Freguesia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Freguesia, value)
        End Set
    End Property

    <XmlAttribute("FreguesiaAscii")> _
    Public Property FreguesiaAscii() As String
        Get
            Return GetColumnValue(Of String)(Columns.FreguesiaAscii)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.FreguesiaAscii, value)
        End Set
    End Property

    <XmlAttribute("Observacoes")> _
    Public Property Observacoes() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the column-name strings passed by the properties. Each must equal a ColumnName set in
    ''' GetTableSchema, for example "PK_FreguesiasMISI".
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_FreguesiasMISI As String = "PK_FreguesiasMISI"
        Public Shared CodFreg As String = "CodFreg"
        Public Shared Freguesia As String = "Freguesia"
        Public Shared FreguesiaAscii As String = "FreguesiaAscii"
        Public Shared Observacoes As String = "Observacoes"
    End Structure
End Class
End Namespace
