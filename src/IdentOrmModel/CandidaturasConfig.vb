' OrmLite mapping for a dbo settings table holding an amount, day counts, flags and an SMTP
' string.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel
    <Schema("dbo")>
    Public Class CandidaturasConfig
        Inherits OrmBaseWithStatus

        Public Property ValorPreInscricao As Decimal

        Public Property AdmissaoMesDia As Date?

        Public Property PrazoDiasPagamento As Integer

        Public Property PrazoDiasResponder As Integer

        ''' <summary>
        ''' New instances start at 10 until a value is assigned.
        ''' </summary>
        Public Property TotalAnosLetivos As Integer = 10

        ''' <summary>
        ''' OrmLite keeps this list serialized as text in one column.
        ''' </summary>
        Public Property AnosEscolares As List(Of Integer)

        <StringLength(2000)>
        Public Property ContaSmtp As String

        Public Property FaturacaoTipoProvider As Integer = 0

        Public Property UsaSistemaPontuacao As Boolean
    End Class

End Namespace
