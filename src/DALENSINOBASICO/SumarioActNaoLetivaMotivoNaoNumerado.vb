Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the P_SumarioActNaoLetivaMotivoNaoNumerado table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class SumarioActNaoLetivaMotivoNaoNumerado
        Inherits ActiveRecord(Of SumarioActNaoLetivaMotivoNaoNumerado)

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
                Dim schema As New TableSchema.Table("P_SumarioActNaoLetivaMotivoNaoNumerado", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_SumarioActNaoLetivaMotivoNaoNumerado", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_SumarioActNaoLetivaMotivoNaoNumerado", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_SumarioActNaoLetivaMotivoNaoNumerado")> _
        Public Property Pk_SumarioActNaoLetivaMotivoNaoNumerado As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SumarioActNaoLetivaMotivoNaoNumerado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SumarioActNaoLetivaMotivoNaoNumerado, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_SumarioActNaoLetivaMotivoNaoNumerado As String = "PK_SumarioActNaoLetivaMotivoNaoNumerado"
        End Structure
    End Class
End Namespace
