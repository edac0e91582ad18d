' Brings one school's database up to a fixed application version by running at most one dated
' update step per call. The public Actualiza stores the school key, starts a new error list,
' prepares the version table and compares the database's version number with the target 2013011.
' When the database is behind, it finds the entry of Datas equal to the given date and passes that
' entry's step and version label to the private Actualiza. That wrapper skips a label that is
' already recorded, runs the step, and records the label only if the step adds no error, so
' repeating a successful date does nothing. The errors gathered during the call are returned as a
' list of strings.
Imports SUB20.Modelos
Imports LorroTix.BDs.BDIdent
Imports GalmelioModelos.Avaliacoes
Imports GalmelioModelos.Avaliacoes.ModelosIdent
Imports LorroTix.Modelos.Avaliacoes
Imports LorroTix.Modelos.Avaliacoes.Informacao
Imports LorroTix.Modelos.Avaliacoes.Persistencia
Imports LorroTix.Modelos.Avaliacoes.CalculadoraAvaliacoes
Imports LorroTix.Modelos
Imports LorroTix.Modelos.Avaliacoes.TempoEcra

Namespace LorroTix.TORMERIO
    Partial Friend Class ActualizacaoService
        ''' <summary>
        ''' Returns the error list built during this call. If the database is already at or past the
        ''' target, or the date matches no case, no step runs and the list stays empty, unless some
        ''' other member adds to it.
        ''' </summary>
        Public Function Actualiza(IDEscola As Integer, data As Date) As List(Of String)
            ' The school key is kept in a field rather than passed along. Other members of this
            ' partial class can read it while the step runs, even though the step delegate itself
            ' receives only the version text.
            _pkEscola = IDEscola
            ' Replacing the list, instead of clearing the old one, means a caller that kept an
            ' earlier result still holds its own errors. This call's list starts empty, which is
            ' the baseline the private Actualiza counts against.
            ListaErrosActualizacaoWeb = New List(Of String)

            ' Runs before DaVersaoBD reads the recorded version and before any step or GravaVersao
            ' writes one. Whatever it prepares is therefore in place for both the read and the
            ' writes.
            CriaTabelaVersao()
            ' This is the target version in dotted text form. It matches the label of the last
            ' case below, "2013.011".
            Dim versaoAplicacao As String = "2013.011"
            ' Removing the dot turns the label into a comparable integer. For example, "2013.011"
            ' becomes "2013011" and then 2013011. This comparison only works if DaVersaoBD returns
            ' a number in the same dot-free form.
            Dim versaoBdNumeroFinal As Integer = CInt(versaoAplicacao.Replace(".", ""))
            Dim versaoBdNumero As Integer = DaVersaoBD(IDEscola)

            ' This gate decides whether any case is tried at all. A recorded number of 2013011 or
            ' higher skips everything. A number of 2013010 lets the date be matched.
            If versaoBdNumeroFinal > versaoBdNumero Then
                ' With Select Case True, the cases are tested from top to bottom and only the
                ' first one whose comparison is True runs. So each call applies at most one step,
                ' chosen only by the date given.
                Select Case True
                    ' DateTime.Equals compares ticks exactly. A date that differs from the Datas
                    ' entry by even a second, or one carrying a time of day when the entry has
                    ' none, matches no case.
                    Case DateTime.Equals(data, Datas(0))
                        ' AddressOf turns the step method into an Action(Of String). For that to
                        ' compile, each step method must take one String parameter, and it
                        ' receives this version label, here "2010.004".
                        Actualiza(AddressOf Actualiza_2010_01_01, "2010.004")

                    Case DateTime.Equals(data, Datas(1))
                        Actualiza(AddressOf Actualiza_2010_05_26, "2010.005")

                    Case DateTime.Equals(data, Datas(2))
                        Actualiza(AddressOf Actualiza_2010_06_01_17_40, "2010.006")

                    Case DateTime.Equals(data, Datas(3))
                        Actualiza(AddressOf Actualiza_2010_06_07, "2010.007")

                    Case DateTime.Equals(data, Datas(4))
                        Actualiza(AddressOf Actualiza_2010_06_09, "2010.008")

                    Case DateTime.Equals(data, Datas(5))
                        Actualiza(AddressOf Actualiza_2010_06_23, "2010.009")

                    Case DateTime.Equals(data, Datas(7))
                        Actualiza(AddressOf Actualiza_2010_06_25, "2010.011")

                    Case DateTime.Equals(data, Datas(8))
                        Actualiza(AddressOf Actualiza_2010_07_08, "2010.012")

                    Case DateTime.Equals(data, Datas(9))
                        Actualiza(AddressOf Actualiza_2010_07_16, "2010.013")

                    Case DateTime.Equals(data, Datas(10))
                        Actualiza(AddressOf Actualiza_2010_07_28, "2010.014")

                    Case DateTime.Equals(data, Datas(11))
                        Actualiza(AddressOf Actualiza_2010_08_03, "2010.015")

                    Case DateTime.Equals(data, Datas(12))
                        Actualiza(AddressOf Actualiza_2010_09_13, "2010.016")

                    Case DateTime.Equals(data, Datas(13))
                        Actualiza(AddressOf Actualiza_2010_09_14, "2010.017")

                    Case DateTime.Equals(data, Datas(14))
                        Actualiza(AddressOf Actualiza_2010_10_18, "2010.018")

                    Case DateTime.Equals(data, Datas(15))
                        Actualiza(AddressOf Actualiza_2010_11_11, "2010.019")

                    Case DateTime.Equals(data, Datas(16))
                        Actualiza(AddressOf Actualiza_2011_01_24_17_30_00, "2010.020")

                    Case DateTime.Equals(data, Datas(17))
                        Actualiza(AddressOf Actualiza_2011_02_14_11_12_00, "2010.021")

                    Case DateTime.Equals(data, Datas(18))
                        Actualiza(AddressOf Actualiza_2011_03_16_15_05_00, "2010.022")

                    Case DateTime.Equals(data, Datas(19))
                        Actualiza(AddressOf Actualiza_2011_03_28_19_40_00, "2010.023")

                    Case DateTime.Equals(data, Datas(20))
                        Actualiza(AddressOf Actualiza_2011_03_29_16_30_00, "2010.024")

                    Case DateTime.Equals(data, Datas(21))
                        ' This case records "2010.025" directly, without running any step. Because
                        ' it bypasses the private wrapper, there is no already-recorded check and
                        ' no Try/Catch here, so an exception from GravaVersao reaches the caller
                        ' of this method.
                        GravaVersao("2010.025")

                    Case DateTime.Equals(data, Datas(22))
                        Actualiza(AddressOf Actualiza_2011_04_27_17_00_00, "2010.026")

                    Case DateTime.Equals(data, Datas(23))
                        ' Like the "2010.025" case, this records "2010.027" with no step and
                        ' without the wrapper's skip check or exception handling.
                        GravaVersao("2010.027")

                    Case DateTime.Equals(data, Datas(24))
                        Actualiza(AddressOf Actualiza_2011_05_09_16_30_00, "2010.028")

                    Case DateTime.Equals(data, Datas(25))
                        Actualiza(AddressOf Actualiza_2011_06_09_16_00_00, "2010.029")

                    Case DateTime.Equals(data, Datas(26))
                        Actualiza(AddressOf Actualiza_2011_06_28_14_20_00, "2010.030")

                    Case DateTime.Equals(data, Datas(27))
                        Actualiza(AddressOf Actualiza_2011_07_01_11_00_00, "2010.031")

                    Case DateTime.Equals(data, Datas(28))
                        Actualiza(AddressOf Actualiza_2011_07_14_18_10_00, "2010.032")

                    Case DateTime.Equals(data, Datas(29))
                        Actualiza(AddressOf Actualiza_2011_07_19_11_00_00, "2010.033")

                    Case DateTime.Equals(data, Datas(30))
                        Actualiza(AddressOf Actualiza_2011_07_26_15_20_00, "2010.034")

                    Case DateTime.Equals(data, Datas(31))
                        Actualiza(AddressOf Actualiza_2011_07_28_20_30_00, "2010.035")

                    Case DateTime.Equals(data, Datas(32))
                        Actualiza(AddressOf Actualiza_2011_07_29_9_30_00, "2010.036")

                    Case DateTime.Equals(data, Datas(33))
                        Actualiza(AddressOf Actualiza_2011_08_02_13_50_00, "2010.037")

                    Case DateTime.Equals(data, Datas(34))
                        Actualiza(AddressOf Actualiza_2011_08_03_09_55_00, "2010.038")

                    Case DateTime.Equals(data, Datas(35))
                        Actualiza(AddressOf Actualiza_2011_08_05_11_35_00, "2010.039")

                    Case DateTime.Equals(data, Datas(36))
                        Actualiza(AddressOf Actualiza_2011_08_31_16_33_00, "2010.040")

                    Case DateTime.Equals(data, Datas(37))
                        Actualiza(AddressOf Actualiza_2011_09_01_18_45_00, "2010.041")

                    Case DateTime.Equals(data, Datas(38))
                        Actualiza(AddressOf Actualiza_2011_09_08_09_00_00, "2010.042")

                    Case DateTime.Equals(data, Datas(39))
                        Actualiza(AddressOf Actualiza_2011_09_08_18_23_00, "2010.043")

                    Case DateTime.Equals(data, Datas(40))
                        Actualiza(AddressOf Actualiza_2011_09_22_15_17_00, "2010.044")

                    Case DateTime.Equals(data, Datas(41))
                        Actualiza(AddressOf Actualiza_2011_09_26_19_01_00, "2010.045")

                    Case DateTime.Equals(data, Datas(42))
                        Actualiza(AddressOf Actualiza_2011_09_29_15_30_00, "2010.046")

                    Case DateTime.Equals(data, Datas(43))
                        Actualiza(AddressOf Actualiza_2011_10_07_12_20_00, "2010.047")

                    Case DateTime.Equals(data, Datas(44))
                        Actualiza(AddressOf Actualiza_2011_10_11_18_30_00, "2010.048")

                    Case DateTime.Equals(data, Datas(45))
                        Actualiza(AddressOf Actualiza_2011_10_26_14_30_00, "2010.049")

                    Case DateTime.Equals(data, Datas(46))
                        Actualiza(AddressOf Actualiza_2011_10_28_11_10_00, "2010.050")

                    Case DateTime.Equals(data, Datas(47))
                        Actualiza(AddressOf Actualiza_2011_10_31_15_00_00, "2010.051")

                    Case DateTime.Equals(data, Datas(48))
                        Actualiza(AddressOf Actualiza_2011_11_03_10_10_00, "2010.052")


                    Case DateTime.Equals(data, Datas(49))
                        Actualiza(AddressOf Actualiza_2011_11_16_15_40_00, "2010.053")

                    Case DateTime.Equals(data, Datas(50))
                        Actualiza(AddressOf Actualiza_2011_11_17_10_00_00, "2010.054")

                    Case DateTime.Equals(data, Datas(51))
                        Actualiza(AddressOf Actualiza_2011_12_21_18_20_00, "2010.055")

                    Case DateTime.Equals(data, Datas(52))
                        Actualiza(AddressOf Actualiza_2012_01_03_17_10_00, "2010.056")

                    Case DateTime.Equals(data, Datas(53))
                        Actualiza(AddressOf Actualiza_2012_01_06_09_50_00, "2010.057")


                    Case DateTime.Equals(data, Datas(54))
                        Actualiza(AddressOf Actualiza_2012_01_23_11_30_00, "2010.058")


                    Case DateTime.Equals(data, Datas(55))
                        Actualiza(AddressOf Actualiza_2012_01_23_11_30_00, "2010.059")


                    Case DateTime.Equals(data, Datas(56))
                        Actualiza(AddressOf Actualiza_2012_01_26_09_00_00, "2010.060")


                    Case DateTime.Equals(data, Datas(57))
                        Actualiza(AddressOf Actualiza_2012_01_27_14_35_00, "2010.061")


                    Case DateTime.Equals(data, Datas(58))
                        Actualiza(AddressOf Actualiza_2012_02_15_12_15_00, "2010.062")

                    Case DateTime.Equals(data, Datas(59))
                        Actualiza(AddressOf Actualiza_2012_02_23_17_00_00, "2010.063")


                    Case DateTime.Equals(data, Datas(60))
                        Actualiza(AddressOf Actualiza_2012_03_27_17_00_00, "2010.064")

                    Case DateTime.Equals(data, Datas(61))
                        Actualiza(AddressOf Actualiza_2012_04_13_10_00_00, "2010.065")

                    Case DateTime.Equals(data, Datas(62))
                        Actualiza(AddressOf Actualiza_2012_04_13_15_30_00, "2010.066")

                    Case DateTime.Equals(data, Datas(63))
                        Actualiza(AddressOf Actualiza_2012_04_19_18_30_00, "2010.067")

                    Case DateTime.Equals(data, Datas(64))
                        Actualiza(AddressOf Actualiza_2012_04_26_17_00_00, "2010.068")

                    Case DateTime.Equals(data, Datas(65))
                        Actualiza(AddressOf Actualiza_2012_04_30_14_40_00, "2010.069")

                    Case DateTime.Equals(data, Datas(66))
                        Actualiza(AddressOf Actualiza_2012_05_04_14_40_00, "2010.070")

                    Case DateTime.Equals(data, Datas(67))
                        Actualiza(AddressOf Actualiza_2012_05_15_17_55_00, "2010.071")

                    Case DateTime.Equals(data, Datas(68))
                        Actualiza(AddressOf Actualiza_2012_05_21_12_15_00, "2010.072")

                    Case DateTime.Equals(data, Datas(69))
                        Actualiza(AddressOf Actualiza_2012_06_19_11_30_00, "2010.073")

                    Case DateTime.Equals(data, Datas(70))
                        Actualiza(AddressOf Actualiza_2012_06_20_16_46_00, "2010.074")

                    Case DateTime.Equals(data, Datas(71))
                        Actualiza(AddressOf Actualiza_2012_06_26_19_00_00, "2010.075")

                    Case DateTime.Equals(data, Datas(72))
                        Actualiza(AddressOf Actualiza_2012_06_28_18_30_00, "2010.076")

                    Case DateTime.Equals(data, Datas(73))
                        Actualiza(AddressOf Actualiza_2012_07_03_12_30_00, "2010.077")

                    Case DateTime.Equals(data, Datas(74))
                        Actualiza(AddressOf Actualiza_2012_07_04_16_50_00, "2010.078")

                    Case DateTime.Equals(data, Datas(75))
                        Actualiza(AddressOf Actualiza_2012_07_06_17_40_00, "2010.079")

                    Case DateTime.Equals(data, Datas(76))
                        Actualiza(AddressOf Actualiza_2012_07_07_16_50_00, "2010.080")

                    Case DateTime.Equals(data, Datas(77))
                        Actualiza(AddressOf Actualiza_2012_07_09_09_50_00, "2010.081")

                    Case DateTime.Equals(data, Datas(78))
                        Actualiza(AddressOf Actualiza_2012_07_13_12_00_00, "2010.082")

                    Case DateTime.Equals(data, Datas(79))
                        ' The labels now continue as "2012.001" after "2010.082", while the dates
                        ' keep rising. Each label is only passed as text to VerificaVersaoJaExiste
                        ' and GravaVersao, so a label is checked and recorded exactly as written
                        ' here.
                        Actualiza(AddressOf Actualiza_2012_07_16_11_50_00, "2012.001")

                    Case DateTime.Equals(data, Datas(80))
                        Actualiza(AddressOf Actualiza_2012_07_19_10_00_00, "2012.002")

                    Case DateTime.Equals(data, Datas(81))
                        Actualiza(AddressOf Actualiza_2012_07_19_17_00_00, "2012.003")

                    Case DateTime.Equals(data, Datas(82))
                        Actualiza(AddressOf Actualiza_2012_07_20_10_40_00, "2012.004")

                    Case DateTime.Equals(data, Datas(83))
                        Actualiza(AddressOf Actualiza_2012_07_31_11_40_00, "2012.005")

                    Case DateTime.Equals(data, Datas(84))
                        Actualiza(AddressOf Actualiza_2012_08_02_17_30_00, "2012.006")

                    Case DateTime.Equals(data, Datas(85))
                        Actualiza(AddressOf Actualiza_2012_08_07_17_00_00, "2012.007")

                    Case DateTime.Equals(data, Datas(86))
                        Actualiza(AddressOf Actualiza_2012_08_29_16_47_00, "2012.008")

                    Case DateTime.Equals(data, Datas(87))
                        Actualiza(AddressOf Actualiza_2012_09_06_19_27_00, "2012.009")

                    Case DateTime.Equals(data, Datas(88))
                        Actualiza(AddressOf Actualiza_2013_02_07_09_15_00, "2012.010")

                    Case DateTime.Equals(data, Datas(89))
                        Actualiza(AddressOf Actualiza_2013_03_11_11_40_00, "2012.011")

                    Case DateTime.Equals(data, Datas(90))
                        Actualiza(AddressOf Actualiza_2013_03_14_16_20_00, "2012.012")

                    Case DateTime.Equals(data, Datas(91))
                        Actualiza(AddressOf Actualiza_2013_03_25_15_21_00, "2012.013")

                    Case DateTime.Equals(data, Datas(92))
                        Actualiza(AddressOf Actualiza_2013_03_26_20_30_00, "2012.014")

                    Case DateTime.Equals(data, Datas(93))
                        Actualiza(AddressOf Actualiza_2013_04_02_18_00_00, "2012.015")

                    Case DateTime.Equals(data, Datas(94))
                        Actualiza(AddressOf Actualiza_2013_04_04_12_00_00, "2012.016")

                    Case DateTime.Equals(data, Datas(95))
                        ' The label series moves to "2013.001" here. Labels from this point on
                        ' have dot-free forms close to the 2013011 target; for example, "2013.001"
                        ' becomes 2013001.
                        Actualiza(AddressOf Actualiza_2013_04_08_18_30_00, "2013.001")

                    Case DateTime.Equals(data, Datas(96))
                        Actualiza(AddressOf Actualiza_2013_04_10_20_20_00, "2013.002")

                    Case DateTime.Equals(data, Datas(97))
                        Actualiza(AddressOf Actualiza_2013_05_03_10_00_00, "2013.003")

                    Case DateTime.Equals(data, Datas(98))
                        Actualiza(AddressOf Actualiza_2013_05_08_12_40_00, "2013.004")

                    Case DateTime.Equals(data, Datas(99))
                        Actualiza(AddressOf Actualiza_2013_05_13_20_00_00, "2013.005")

                    Case DateTime.Equals(data, Datas(100))
                        Actualiza(AddressOf Actualiza_2013_05_16_18_10_00, "2013.006")

                    Case DateTime.Equals(data, Datas(101))
                        Actualiza(AddressOf Actualiza_2013_06_24_10_30_00, "2013.007")

                    Case DateTime.Equals(data, Datas(102))
                        Actualiza(AddressOf Actualiza_2013_07_08_19_35_00, "2013.008")

                    Case DateTime.Equals(data, Datas(103))
                        Actualiza(AddressOf Actualiza_2013_07_09_09_00_00, "2013.009")

                    Case DateTime.Equals(data, Datas(104))
                        Actualiza(AddressOf Actualiza_2013_07_11_16_00_00, "2013.010")

                    Case DateTime.Equals(data, Datas(105))
                        ' This last case uses the same label as versaoAplicacao, "2013.011". Its
                        ' step is the final one this method can reach.
                        Actualiza(AddressOf Actualiza_2013_07_19_16_00_00, "2013.011")

                End Select


            End If
            ' The returned list holds only entries added during this call, because the list was
            ' replaced at the start.
            Return ListaErrosActualizacaoWeb
        End Function
        ''' <summary>
        ''' Runs one step under three rules. It is skipped if its version is already recorded. The
        ''' version is recorded only after the step returns normally and logs no error. Any exception is
        ''' caught and logged rather than rethrown.
        ''' </summary>
        Private Sub Actualiza(ByVal passo As Action(Of String), ByVal versao As String)
            ' The Try covers the skip check as well as the step. An exception from
            ' VerificaVersaoJaExiste or GravaVersao is therefore also handled by the Catch below.
            Try
                ' Exit Sub inside the Try leaves normally. The step is not run, nothing is
                ' recorded, and the error list is left as it was.
                If VerificaVersaoJaExiste(versao) Then Exit Sub
                ' The count is taken just before the step so that the step's own entries can be
                ' told apart from earlier ones. For example, a count of 2 that is still 2
                ' afterwards means the step logged nothing, while 3 means it logged an error.
                Dim errosAntes As Integer = ListaErrosActualizacaoWeb.Count
                ' The step receives its own version label. It can use that label, for example, to
                ' tag any messages it adds to the error list.
                passo(versao)

                ' Recording after the step means a step that throws, or logs an error it caught,
                ' leaves its version unrecorded, so the next call with that date tries it again.
                If ListaErrosActualizacaoWeb.Count = errosAntes Then GravaVersao(versao)
            Catch ex As Exception
                ' The message is prefixed with "Ident - " and the version label, which identifies
                ' the step that failed. GravaVersao was never reached for that label, so it stays
                ' unrecorded.
                EscreveLogErro("Ident - " & versao, ex.Message)
            End Try
        End Sub

    End Class
End Namespace
