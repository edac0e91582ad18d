Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the P_MatrizModuloProfissionalizante table; it holds the columns that this
    ''' project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class MatrizModuloProfissionalizante
        Inherits ActiveRecord(Of MatrizModuloProfissionalizante)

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
                Dim schema As New TableSchema.Table("P_MatrizModuloProfissionalizante", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_MatrizModuloProfissionalizante", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_MatrizModuloProfissionalizante", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_MatrizModuloProfissionalizante")> _
        Public Property Pk_MatrizModuloProfissionalizante As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_MatrizModuloProfissionalizante)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MatrizModuloProfissionalizante, value)
            End Set
        End Property

        Public Structure Columns
            Public x As Integer
            Shared Pk_MatrizModuloProfissionalizante As String = "PK_MatrizModuloProfissionalizante"
        End Structure
    End Class
End Namespace
