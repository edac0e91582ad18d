Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is a ReadOnlyRecord class which wraps the vwMapasQNE view;
    ''' it holds no column, as nothing in this project reads them.
    ''' </summary>
    <Serializable()> _
    Public Class VwMapasQNE
        Inherits ReadOnlyRecord(Of VwMapasQNE)

        Public Sub New()
            SetSQLProps()
        End Sub

        Protected Shared Sub SetSQLProps()
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("vwMapasQNE", TableType.View, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("vwMapasQNE", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property
    End Class
End Namespace
