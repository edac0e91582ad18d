' Defines two configuration holders. ConfigTurmaCaracterizacao supplies a questionnaire identifier
' and falls back to a fixed default when none is set. ConfigTurmaAvaliacao holds the start, end
' and interim dates for three periods, along with lock and publish flags, an attendance threshold
' and a list of intervals. Its period dates start at 1 Jan 1900, which marks them as unconfigured,
' and VerificaSeTemDatasPeriodosPorConfigurar checks for that value. Both classes record who last
' changed them and when.
Namespace LorroTix.DataStructRegular

    Public Class ConfigTurmaCaracterizacao

        ''' <summary>
        ''' Fixed fallback identifier that GetQuestionario returns when Questionario is unset.
        ''' </summary>
        Public Const QuestionarioDefault As String = "994DE5B7-023B-4505-A3C0-F2693879F9C9"

        Public Property Questionario As String

        ''' <summary>
        ''' Returns Questionario, or QuestionarioDefault when it is Nothing or an empty string, so
        ''' callers never get either of those back. A string of spaces still passes through
        ''' unchanged.
        ''' </summary>
        Public Function GetQuestionario() As String
            Dim res As String = Me.Questionario
            If res Is Nothing OrElse res = "" Then
                res = QuestionarioDefault
            End If
            Return res
        End Function


        Public Property LastChanged As Date

        Public Property LastChangedBy As String

    End Class

    Public Class ConfigTurmaAvaliacao

        ''' <summary>
        ''' 1 Jan 1900 is the "not set" marker. VerificaSeTemDatasPeriodosPorConfigurar compares
        ''' against this exact value, so changing the default here means changing it there too.
        ''' </summary>
        Public Property Inicio1P As Date = #1/1/1900#
        Public Property Inicio2P As Date = #1/1/1900#
        Public Property Inicio3P As Date = #1/1/1900#
        Public Property Fim1P As Date = #1/1/1900#
        Public Property Fim2P As Date = #1/1/1900#
        Public Property Fim3P As Date = #1/1/1900#

        ''' <summary>
        ''' Interim dates also start at the marker, but the configuration check ignores them.
        ''' </summary>
        Public Property Intercalar1P As Date = #1/1/1900#
        Public Property Intercalar2P As Date = #1/1/1900#
        Public Property Intercalar3P As Date = #1/1/1900#
        Public Property Bloquear1P As Boolean
        Public Property Bloquear2P As Boolean
        Public Property Bloquear3P As Boolean
        Public Property BloquearSinteses1P As Boolean
        Public Property BloquearSinteses2P As Boolean
        Public Property BloquearSinteses3P As Boolean
        Public Property Publicar1P As Boolean
        Public Property Publicar2P As Boolean
        Public Property Publicar3P As Boolean
        Public Property PublicarSinteses1P As Boolean
        Public Property PublicarSinteses2P As Boolean
        Public Property PublicarSinteses3P As Boolean
        Public Property UsaProposta As Boolean
        Public Property Bloquear1PIntercalar As Boolean
        Public Property Bloquear2PIntercalar As Boolean
        Public Property Bloquear3PIntercalar As Boolean
        Public Property BloquearSinteses1PIntercalar As Boolean
        Public Property BloquearSinteses2PIntercalar As Boolean
        Public Property BloquearSinteses3PIntercalar As Boolean
        Public Property Publicar1PIntercalar As Boolean
        Public Property Publicar2PIntercalar As Boolean
        Public Property Publicar3PIntercalar As Boolean
        Public Property PublicarSintesesIntercalares1P As Boolean
        Public Property PublicarSintesesIntercalares2P As Boolean
        Public Property PublicarSintesesIntercalares3P As Boolean
        Public Property BloquearNotasPelaAssiduidade As Boolean = False
        Public Property ValorMinimoAssiduidadeParaNotas As Double = 0.0

        ''' <summary>
        ''' Starts as an empty list so callers can add intervals without a null check.
        ''' </summary>
        Public Property Intervalos As List(Of ConfigIntervalo) = New List(Of ConfigIntervalo)

        Public Class ConfigIntervalo
            Public Property NomeIntervalo As String
            Public Property NomeIntervaloReduzido As String
            ''' <summary>
            ''' Inicio and Termo default to the date the object was created, not to the 1900 marker.
            ''' </summary>
            Public Property Inicio As Date = Now.Date
            Public Property Termo As Date = Now.Date
            Public Property Ordem As Integer
            Public Property Ativo As Boolean
            Public Property AnoLectivo As Integer
            Public Property GUID As String
        End Class

        ''' <summary>
        ''' True if any of the six period start or end dates still equals the marker. For example,
        ''' with everything set except Fim3P, it returns True.
        ''' </summary>
        Public Function VerificaSeTemDatasPeriodosPorConfigurar() As Boolean
            Return {Inicio1P, Fim1P, Inicio2P, Fim2P, Inicio3P, Fim3P}.Contains(#1/1/1900#)
        End Function

        Public Property LastChanged As Date

        Public Property LastChangedBy As String

    End Class

End Namespace
