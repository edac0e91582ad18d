' OrmLite mapping for a dbo table of titled entries per AnoLetivo, with Tipo, SubTipo, an optional
' IdSubEstado and a Json string.
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel
    <Schema("dbo")>
    Public Class CandidaturasConfigFormulario
        Inherits LorroTix.OrmBaseWithStatus

        Public Sub New()
        End Sub

        Property AnoLetivo As Integer

        <StringLength(250)>
        Property Titulo As String

        Property Tipo As Integer

        Property SubTipo As Integer

        Property IdSubEstado As Integer?

        Property Json As String

    End Class
End Namespace
