Namespace LorroTix.DALPESSOAL
Partial Friend Class ActualizacoesService

    ''' <summary>
    ''' Runs the step of one date of Datas and returns the errors it logged (empty when none). The
    ''' dates are versions 2009.016 to 2009.131 in order, the last being the 2009131 that New
    ''' compares with the database. A step runs when its version is not in Versao and, unless
    ''' forcar, is above versaoBD; it is recorded when it returns (errors that it logs itself, as
    ''' CriaTabela does, come back in the list). Dates with no step here run nothing.
    ''' </summary>
    Public Function Actualiza(pkEscola As Integer, data As Date, versaoBD As Integer, forcar As Boolean) As List(Of String)
        ListaErrosActualizacaoWeb = New List(Of String)
        Dim indice As Integer = Datas.IndexOf(data)
        If indice < 0 Then Return ListaErrosActualizacaoWeb

        Dim versao As String = "2009." & (16 + indice).ToString("000")
        If Not forcar AndAlso CInt(versao.Replace(".", "")) <= versaoBD Then Return ListaErrosActualizacaoWeb

        Select Case data
            Case New Date(2010, 1, 1) : Actualiza(AddressOf Actualiza_2010_01_01, versao)
            Case New Date(2010, 5, 18) : Actualiza(AddressOf Actualiza_2010_05_18, versao)
            Case New Date(2010, 7, 6) : Actualiza(AddressOf Actualiza_2010_07_06, versao)
            Case New Date(2010, 7, 13) : Actualiza(AddressOf Actualiza_2010_07_13, versao)
            Case New Date(2010, 9, 16) : Actualiza(AddressOf Actualiza_2010_09_16, versao)
            Case New Date(2010, 9, 21) : Actualiza(AddressOf Actualiza_2010_09_21, versao)
            Case New Date(2010, 9, 27) : Actualiza(AddressOf Actualiza_2010_09_27, versao)
            Case New Date(2010, 9, 28) : Actualiza(AddressOf Actualiza_2010_09_28, versao)
            Case New Date(2010, 10, 21) : Actualiza(AddressOf Actualiza_2010_10_21, versao)
            Case New Date(2010, 10, 28) : Actualiza(AddressOf Actualiza_2010_10_28, versao)
            Case New Date(2010, 11, 2) : Actualiza(AddressOf Actualiza_2010_11_02, versao)
            Case New Date(2010, 11, 4) : Actualiza(AddressOf Actualiza_2010_11_04, versao)
            Case New Date(2010, 11, 10) : Actualiza(AddressOf Actualiza_2010_11_10, versao)
            Case New Date(2011, 2, 16) : Actualiza(AddressOf Actualiza_2011_02_16, versao)
            Case New Date(2011, 3, 17) : Actualiza(AddressOf Actualiza_2011_03_17, versao)
            Case New Date(2013, 7, 24) : Actualiza(Sub() Actualiza_2013_07_24_00_00(versao), versao)
            Case New Date(2013, 7, 30) : Actualiza(Sub() Actualiza_2013_07_30_00_00(versao), versao)
            Case New Date(2013, 7, 31) : Actualiza(Sub() Actualiza_2013_07_31_00_00(versao), versao)
            Case New Date(2013, 8, 1) : Actualiza(Sub() Actualiza_2013_08_01_00_00(versao), versao)
        End Select
        Return ListaErrosActualizacaoWeb
    End Function

    Private Sub Actualiza(passo As Action, versao As String)
        VersaoParaFicheiroErro = versao
        Try
            If CheckVersaoBDJaExiste(versao) Then Exit Sub
            passo()
            GravaVersao(versao)
        Catch ex As Exception
            EscreveLogErro("Pessoal - " & versao, ex.Message)
        End Try
    End Sub

End Class
End Namespace
