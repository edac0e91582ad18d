Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALMISI
''' <summary>
''' This is an ActiveRecord class which wraps the ProfissoesExemplos_MISI table (written with the columns its callers use).
''' </summary>
<Serializable()> _
Public Class ProfissoesExemplos_Misi
    Inherits ActiveRecord(Of ProfissoesExemplos_Misi)

    ''' <summary>
    ''' Creates a new record without a SetDefaults call. MarkNew makes a later save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Builds the schema if needed, then loads by PK_ProfissoesExemplosMISI.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row matched by the given column name and value, after the schema is built.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        ' The one-time build is in GetTableSchema. Schema and every constructor pass through here.
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' After the first build, the schema and its provider registration are reused.
        If IsSchemaInitialized Then Return
        Dim schema As New TableSchema.Table("ProfissoesExemplos_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"

        Dim colvarPk_ProfissoesExemplosMISI As New TableSchema.TableColumn(schema)
        colvarPk_ProfissoesExemplosMISI.ColumnName = "PK_ProfissoesExemplosMISI"
        colvarPk_ProfissoesExemplosMISI.DataType = DbType.Int32
        colvarPk_ProfissoesExemplosMISI.MaxLength = 0
        ' Only the database-generated key is mapped, so instances expose just
        ' Pk_ProfissoesExemplosMISI.
        colvarPk_ProfissoesExemplosMISI.AutoIncrement = True
        colvarPk_ProfissoesExemplosMISI.IsNullable = False
        colvarPk_ProfissoesExemplosMISI.IsPrimaryKey = True
        schema.Columns.Add(colvarPk_ProfissoesExemplosMISI)

        BaseSchema = schema
        ' The registration name must match the table name given when the schema was created above.
        DataService.Providers("SubSonicProviderMISI").AddSchema("ProfissoesExemplos_MISI", schema)
    End Sub

    <XmlAttribute("Pk_ProfissoesExemplosMISI")> _
    Public Property Pk_ProfissoesExemplosMISI() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfissoesExemplosMISI)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfissoesExemplosMISI, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the key column's name for the property accessors.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ProfissoesExemplosMISI As String = "PK_ProfissoesExemplosMISI"
    End Structure
End Class
End Namespace
