' OrmLite mapping for a dbo table keyed by IdFormulario, IdCandidatura and an IdPergunta string.
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class CandidaturaResposta
        Inherits LorroTix.OrmBaseWithStatus

        Public Sub New()
        End Sub

        Property IdFormulario As Integer

        Property IdCandidatura As Integer

        <StringLength(50)>
        Property IdPergunta As String

        ''' <summary>
        ''' Resposta has no StringLength, so OrmLite sizes it with its default for strings.
        ''' </summary>
        Property Resposta As String

        Property Pontuacao As Double?

        Property PontuacaoValidada As Boolean

    End Class

End Namespace
