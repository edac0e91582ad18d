Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALMISI
''' <summary>
''' This is an ActiveRecord class which wraps the AO_Comuna table; it holds only the key, as nothing in this project reads its columns.
''' </summary>
<Serializable()> _
Public Class Ao_Comuna
    Inherits ActiveRecord(Of Ao_Comuna)

    ''' <summary>
    ''' Creates a new record without a SetDefaults call. MarkNew makes a later save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        MarkNew()
    End Sub

    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        LoadByKey(keyID)
    End Sub

    Protected Shared Sub SetSQLProps()
        ' The actual build lives in GetTableSchema. Both Schema and the constructors reach it
        ' through this method.
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Returns at once after the first build, so the schema is registered with the provider
        ' only once.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("AO_Comuna", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"

        Dim colvarPk_Comuna As New TableSchema.TableColumn(schema)
        colvarPk_Comuna.ColumnName = "PK_Comuna"
        colvarPk_Comuna.DataType = DbType.Int32
        colvarPk_Comuna.MaxLength = 0
        ' Only the database-generated key is mapped, so a loaded record exposes just PK_Comuna.
        colvarPk_Comuna.AutoIncrement = True
        colvarPk_Comuna.IsNullable = False
        colvarPk_Comuna.IsPrimaryKey = True
        schema.Columns.Add(colvarPk_Comuna)

        BaseSchema = schema
        DataService.Providers("SubSonicProviderMISI").AddSchema("AO_Comuna", schema)
    End Sub

    <XmlAttribute("Pk_Comuna")> _
    Public Property Pk_Comuna() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Comuna)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Comuna, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the column-name string that the Pk_Comuna property passes to the base accessors.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Comuna As String = "PK_Comuna"
    End Structure
End Class
End Namespace
