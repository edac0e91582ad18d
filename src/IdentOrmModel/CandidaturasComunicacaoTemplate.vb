' OrmLite mapping for a dbo table of named text templates per AnoLetivo, each with a subject,
' body, Oficial flag and integer Tipo.
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class CandidaturasComunicacaoTemplate
        Inherits LorroTix.OrmBaseWithStatus

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Nullable, like the IdFormulario of CandidaturasComunicacao.
        ''' </summary>
        Property IdFormulario As Integer?

        Property AnoLetivo As Integer

        <StringLength(250)>
        Property Nome As String

        <StringLength(500)>
        Property Assunto As String

        Property Texto As String

        Property Oficial As Boolean

        Property Tipo As Integer

    End Class

End Namespace
