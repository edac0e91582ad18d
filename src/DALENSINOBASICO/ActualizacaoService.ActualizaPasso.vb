Imports System.Web
Imports LorroTix.DALENSINOBASICO
Imports LorroTix.DALLIBJEQUITI
Imports LorroTix.DALLIBMOODLE
Imports ServiceStack.OrmLite
Imports i9.Services
Namespace LorroTix.DALENSINOBASICO
Partial Class ActualizacaoService


 Private Sub Actualiza(passo As Action(Of String), versao As String)
        Try

            If VerificaVersaoJaExiste(versao) Then
                Exit Sub

            End If
            Dim errosAntes As Integer = ListaErrosActualizacaoWeb.Count
            passo.Invoke(versao)

            ' Recorded only after the update succeeds, so a failed update, or one that logged an
            ' error it caught, stays unrecorded and runs again.
            If ListaErrosActualizacaoWeb.Count = errosAntes Then GravaVersao(versao)

        Catch ex As Exception
            ' Logged, not rethrown, so the caller continues.
            EscreveLogErro(versao, ex.Message)
        End Try
    End Sub


End Class
End Namespace
