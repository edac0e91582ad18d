Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the P_SumariosActividadesNaoLectivasFaltas table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class SumariosActividadesNaoLectivasFalta
        Inherits ActiveRecord(Of SumariosActividadesNaoLectivasFalta)

        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("P_SumariosActividadesNaoLectivasFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_SumariosActividadesNaoLectivasFaltas", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_SumariosActividadesNaoLectivasFaltas", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_SumariosActividadesNaoLectivasFaltas")> _
        Public Property Pk_SumariosActividadesNaoLectivasFaltas As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SumariosActividadesNaoLectivasFaltas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SumariosActividadesNaoLectivasFaltas, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_SumariosActividadesNaoLectivasFaltas As String = "PK_SumariosActividadesNaoLectivasFaltas"
        End Structure
    End Class
End Namespace
