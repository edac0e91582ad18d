Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the A_FichaApoio table;
    ''' it holds the columns that this project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class FichaApoio
        Inherits ActiveRecord(Of FichaApoio)

        ''' <summary>
        ''' New, unsaved record: the schema must exist before SetDefaults fills the columns, and
        ''' MarkNew makes a later save issue an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_FichaApoio equals keyID, once the schema with both columns is
        ''' registered.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Describes the table as two columns, the auto-increment key and AceiteEm, and registers
        ''' it once per class.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("A_FichaApoio", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_FichaApoio", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                ' AceiteEm is declared nullable, unlike the key column.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "AceiteEm", .DataType = DbType.DateTime, .IsNullable = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_FichaApoio", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' The key value lives in the base class's column store under the name held in Columns, not
        ''' in a field of this class.
        ''' </summary>
        <XmlAttribute("Pk_FichaApoio")> _
        Public Property Pk_FichaApoio As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FichaApoio)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FichaApoio, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes AceiteEm through the same column store, keyed by the name in
        ''' Columns.AceiteEm.
        ''' </summary>
        <XmlAttribute("AceiteEm")> _
        Public Property AceiteEm As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.AceiteEm)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.AceiteEm, value)
            End Set
        End Property

        ''' <summary>
        ''' Column names used by the properties. Each must match a name added in SetSQLProps; the
        ''' key is spelled "PK_FichaApoio" here even though the property is Pk_FichaApoio.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Shared Pk_FichaApoio As String = "PK_FichaApoio"
            Shared AceiteEm As String = "AceiteEm"
        End Structure
    End Class
End Namespace
