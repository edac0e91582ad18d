Namespace LorroTix.DALSASE
    Partial Class ActualizacaoService

        ''' <summary>
        ''' Runs the step whose date equals data (at most one per call), unless the school's recorded
        ''' version already reaches the last step's; gives the errors of this call.
        ''' </summary>
        Public Function Actualiza(pkEscola As Integer, data As Date) As List(Of String)
            ' A fresh list on each call, so errors from an earlier call are not returned again.
            ' The private Actualiza below counts this same shared list to tell whether a step
            ' failed, so the list must exist before any step runs.
            ListaErrosActualizacaoWeb = New List(Of String)
            ' Exceptions that escape the per-step handling, such as from CriaTabelaVersao,
            ' DaVersaoBD or reading Datas, end up in the Catch below and stop the rest of this
            ' call.
            Try
                ' Called on every run, before the school's recorded version is read and before the
                ' early return, so it happens even when nothing else does.
                CriaTabelaVersao()
                ' 2009.122, the last step's version, read as a number like DaVersaoBD reads the recorded ones.
                If 2009122 <= DaVersaoBD(pkEscola) Then Return ListaErrosActualizacaoWeb

                ' Select Case True runs only the first Case whose test is True, so at most one
                ' step runs per call, and none runs when no date matches. Date.Equals compares the
                ' full value including the time: a data on the right day at midnight does not
                ' match an entry that carries a time of day. Datas is read up to index 101 when no
                ' earlier entry matches.
                Select Case True
                    ' Each Case pairs a Datas entry with a step method and the version string that
                    ' the private Actualiza checks and records. The version does not follow the
                    ' index: Datas(1) goes with 2009.023 and Datas(2) with 2009.022, so the
                    ' recorded version, not the position here, decides whether a step has run.
                    Case data.Equals(Datas(0)) : Actualiza(AddressOf Actualiza_2010_01_01, "2009.021", pkEscola)
                    Case data.Equals(Datas(1)) : Actualiza(AddressOf Actualiza_2010_08_02, "2009.023", pkEscola)
                    Case data.Equals(Datas(2)) : Actualiza(AddressOf Actualiza_2010_12_02, "2009.022", pkEscola)
                    Case data.Equals(Datas(3)) : Actualiza(AddressOf Actualiza_2011_09_05, "2009.024", pkEscola)
                    Case data.Equals(Datas(4)) : Actualiza(AddressOf Actualiza_2011_09_12, "2009.025", pkEscola)
                    Case data.Equals(Datas(5)) : Actualiza(AddressOf Actualiza_2011_09_26, "2009.026", pkEscola)
                    Case data.Equals(Datas(6)) : Actualiza(AddressOf Actualiza_2011_10_03, "2009.027", pkEscola)
                    Case data.Equals(Datas(7)) : Actualiza(AddressOf Actualiza_2011_10_11, "2009.028", pkEscola)
                    Case data.Equals(Datas(8)) : Actualiza(AddressOf Actualiza_2011_10_13, "2009.029", pkEscola)
                    Case data.Equals(Datas(9)) : Actualiza(AddressOf Actualiza_2011_10_17, "2009.030", pkEscola)
                    Case data.Equals(Datas(10)) : Actualiza(AddressOf Actualiza_2011_10_28, "2009.031", pkEscola)
                    Case data.Equals(Datas(11)) : Actualiza(AddressOf Actualiza_2011_11_02, "2009.032", pkEscola)
                    Case data.Equals(Datas(12)) : Actualiza(AddressOf Actualiza_2011_11_08, "2009.033", pkEscola)
                    Case data.Equals(Datas(13)) : Actualiza(AddressOf Actualiza_2011_11_16, "2009.034", pkEscola)
                    Case data.Equals(Datas(14)) : Actualiza(AddressOf Actualiza_2011_11_22, "2009.035", pkEscola)
                    Case data.Equals(Datas(15)) : Actualiza(AddressOf Actualiza_2011_11_23, "2009.036", pkEscola)
                    ' Actualiza_2011_11_23 and this step come from separate Datas entries with
                    ' their own versions, 2009.036 and 2009.037, so they are recorded and skipped
                    ' independently.
                    Case data.Equals(Datas(16)) : Actualiza(AddressOf Actualiza_2011_11_23_16_33, "2009.037", pkEscola)
                    Case data.Equals(Datas(17)) : Actualiza(AddressOf Actualiza_2011_11_24, "2009.038", pkEscola)
                    Case data.Equals(Datas(18)) : Actualiza(AddressOf Actualiza_2011_11_29, "2009.039", pkEscola)
                    Case data.Equals(Datas(19)) : Actualiza(AddressOf Actualiza_2011_12_02, "2009.040", pkEscola)
                    Case data.Equals(Datas(20)) : Actualiza(AddressOf Actualiza_2012_01_03, "2009.041", pkEscola)
                    Case data.Equals(Datas(21)) : Actualiza(AddressOf Actualiza_2012_02_03, "2009.042", pkEscola)
                    Case data.Equals(Datas(22)) : Actualiza(AddressOf Actualiza_2012_03_15, "2009.043", pkEscola)
                    Case data.Equals(Datas(23)) : Actualiza(AddressOf Actualiza_2012_03_16, "2009.044", pkEscola)
                    Case data.Equals(Datas(24)) : Actualiza(AddressOf Actualiza_2012_03_17, "2009.045", pkEscola)
                    Case data.Equals(Datas(25)) : Actualiza(AddressOf Actualiza_2012_03_23, "2009.046", pkEscola)
                    Case data.Equals(Datas(26)) : Actualiza(AddressOf Actualiza_2012_04_09, "2009.047", pkEscola)
                    Case data.Equals(Datas(27)) : Actualiza(AddressOf Actualiza_2012_07_03, "2009.048", pkEscola)
                    Case data.Equals(Datas(28)) : Actualiza(AddressOf Actualiza_2012_07_04, "2009.049", pkEscola)
                    Case data.Equals(Datas(29)) : Actualiza(AddressOf Actualiza_2012_07_23, "2009.050", pkEscola)
                    Case data.Equals(Datas(30)) : Actualiza(AddressOf Actualiza_2012_07_24, "2009.051", pkEscola)
                    Case data.Equals(Datas(31)) : Actualiza(AddressOf Actualiza_2012_08_01, "2009.052", pkEscola)
                    Case data.Equals(Datas(32)) : Actualiza(AddressOf Actualiza_2012_08_02, "2009.053", pkEscola)
                    Case data.Equals(Datas(33)) : Actualiza(AddressOf Actualiza_2012_08_03, "2009.054", pkEscola)
                    Case data.Equals(Datas(34)) : Actualiza(AddressOf Actualiza_2012_08_04, "2009.055", pkEscola)
                    Case data.Equals(Datas(35)) : Actualiza(AddressOf Actualiza_2012_08_05, "2009.056", pkEscola)
                    Case data.Equals(Datas(36)) : Actualiza(AddressOf Actualiza_2012_08_06, "2009.057", pkEscola)
                    Case data.Equals(Datas(37)) : Actualiza(AddressOf Actualiza_2012_08_08, "2009.058", pkEscola)
                    Case data.Equals(Datas(38)) : Actualiza(AddressOf Actualiza_2012_08_27, "2009.059", pkEscola)
                    Case data.Equals(Datas(39)) : Actualiza(AddressOf Actualiza_2012_08_28, "2009.060", pkEscola)
                    Case data.Equals(Datas(40)) : Actualiza(AddressOf Actualiza_2012_08_31, "2009.061", pkEscola)
                    Case data.Equals(Datas(41)) : Actualiza(AddressOf Actualiza_2012_09_04, "2009.062", pkEscola)
                    Case data.Equals(Datas(42)) : Actualiza(AddressOf Actualiza_2012_09_05, "2009.063", pkEscola)
                    Case data.Equals(Datas(43)) : Actualiza(AddressOf Actualiza_2012_09_06, "2009.064", pkEscola)
                    Case data.Equals(Datas(44)) : Actualiza(AddressOf Actualiza_2012_09_07, "2009.065", pkEscola)
                    Case data.Equals(Datas(45)) : Actualiza(AddressOf Actualiza_2012_09_12, "2009.066", pkEscola)
                    Case data.Equals(Datas(46)) : Actualiza(AddressOf Actualiza_2012_09_14, "2009.067", pkEscola)
                    Case data.Equals(Datas(47)) : Actualiza(AddressOf Actualiza_2012_09_17, "2009.068", pkEscola)
                    Case data.Equals(Datas(48)) : Actualiza(AddressOf Actualiza_2012_09_18, "2009.069", pkEscola)
                    Case data.Equals(Datas(49)) : Actualiza(AddressOf Actualiza_2012_09_21, "2009.070", pkEscola)
                    Case data.Equals(Datas(50)) : Actualiza(AddressOf Actualiza_2012_09_24, "2009.071", pkEscola)
                    Case data.Equals(Datas(51)) : Actualiza(AddressOf Actualiza_2012_09_25, "2009.072", pkEscola)
                    ' As with 2009.036 and 2009.037, a second step for the same day gets its own
                    ' Datas entry and version, 2009.073.
                    Case data.Equals(Datas(52)) : Actualiza(AddressOf Actualiza_2012_09_25_19, "2009.073", pkEscola)
                    Case data.Equals(Datas(53)) : Actualiza(AddressOf Actualiza_2012_10_01, "2009.074", pkEscola)
                    Case data.Equals(Datas(54)) : Actualiza(AddressOf Actualiza_2012_10_02, "2009.075", pkEscola)
                    Case data.Equals(Datas(55)) : Actualiza(AddressOf Actualiza_2012_10_02_15, "2009.076", pkEscola)
                    Case data.Equals(Datas(56)) : Actualiza(AddressOf Actualiza_2012_10_03, "2009.077", pkEscola)
                    Case data.Equals(Datas(57)) : Actualiza(AddressOf Actualiza_2012_10_04, "2009.078", pkEscola)
                    Case data.Equals(Datas(58)) : Actualiza(AddressOf Actualiza_2012_10_08, "2009.079", pkEscola)
                    Case data.Equals(Datas(59)) : Actualiza(AddressOf Actualiza_2012_10_15, "2009.080", pkEscola)
                    ' This step renames FK_Escola in R_CustoRefeicaoMensal and R_Mod3DRE, tables
                    ' created by the step at Datas(57), version 2009.078. Each call runs a single
                    ' step, and nothing in this method checks that the earlier one has run.
                    Case data.Equals(Datas(60)) : Actualiza(AddressOf Actualiza_2012_10_15_18_00_00, "2009.081", pkEscola)
                    Case data.Equals(Datas(61)) : Actualiza(AddressOf Actualiza_2012_10_18, "2009.082", pkEscola)
                    Case data.Equals(Datas(62)) : Actualiza(AddressOf Actualiza_2012_10_22, "2009.083", pkEscola)
                    Case data.Equals(Datas(63)) : Actualiza(AddressOf Actualiza_2012_10_23, "2009.084", pkEscola)
                    Case data.Equals(Datas(64)) : Actualiza(AddressOf Actualiza_2012_10_24, "2009.085", pkEscola)
                    Case data.Equals(Datas(65)) : Actualiza(AddressOf Actualiza_2012_10_25, "2009.086", pkEscola)
                    Case data.Equals(Datas(66)) : Actualiza(AddressOf Actualiza_2012_11_07, "2009.087", pkEscola)
                    Case data.Equals(Datas(67)) : Actualiza(AddressOf Actualiza_2012_11_08, "2009.088", pkEscola)
                    Case data.Equals(Datas(68)) : Actualiza(AddressOf Actualiza_2012_11_09, "2009.089", pkEscola)
                    Case data.Equals(Datas(69)) : Actualiza(AddressOf Actualiza_2012_11_12, "2009.090", pkEscola)
                    Case data.Equals(Datas(70)) : Actualiza(AddressOf Actualiza_2012_11_13, "2009.091", pkEscola)
                    Case data.Equals(Datas(71)) : Actualiza(AddressOf Actualiza_2012_11_14, "2009.092", pkEscola)
                    Case data.Equals(Datas(72)) : Actualiza(AddressOf Actualiza_2012_11_20, "2009.093", pkEscola)
                    Case data.Equals(Datas(73)) : Actualiza(AddressOf Actualiza_2012_11_21, "2009.094", pkEscola)
                    Case data.Equals(Datas(74)) : Actualiza(AddressOf Actualiza_2012_11_28, "2009.095", pkEscola)
                    Case data.Equals(Datas(75)) : Actualiza(AddressOf Actualiza_2012_11_30, "2009.096", pkEscola)
                    Case data.Equals(Datas(76)) : Actualiza(AddressOf Actualiza_2012_12_19, "2009.097", pkEscola)
                    Case data.Equals(Datas(77)) : Actualiza(AddressOf Actualiza_2012_12_28, "2009.098", pkEscola)
                    ' Here the version order and the dates in the method names run opposite ways:
                    ' Actualiza_2013_02_01 is recorded as 2009.099 and Actualiza_2013_01_31, on
                    ' the next line, as 2009.100.
                    Case data.Equals(Datas(78)) : Actualiza(AddressOf Actualiza_2013_02_01, "2009.099", pkEscola)
                    Case data.Equals(Datas(79)) : Actualiza(AddressOf Actualiza_2013_01_31, "2009.100", pkEscola)
                    Case data.Equals(Datas(80)) : Actualiza(AddressOf Actualiza_2013_02_21, "2009.101", pkEscola)
                    Case data.Equals(Datas(81)) : Actualiza(AddressOf Actualiza_2013_03_08, "2009.102", pkEscola)
                    Case data.Equals(Datas(82)) : Actualiza(AddressOf Actualiza_2013_03_11, "2009.103", pkEscola)
                    Case data.Equals(Datas(83)) : Actualiza(AddressOf Actualiza_2013_03_14, "2009.104", pkEscola)
                    Case data.Equals(Datas(84)) : Actualiza(AddressOf Actualiza_2013_03_15, "2009.105", pkEscola)
                    Case data.Equals(Datas(85)) : Actualiza(AddressOf Actualiza_2013_03_20, "2009.106", pkEscola)
                    Case data.Equals(Datas(86)) : Actualiza(AddressOf Actualiza_2013_03_22, "2009.107", pkEscola)
                    Case data.Equals(Datas(87)) : Actualiza(AddressOf Actualiza_2013_04_01, "2009.108", pkEscola)
                    Case data.Equals(Datas(88)) : Actualiza(AddressOf Actualiza_2013_04_03, "2009.109", pkEscola)
                    Case data.Equals(Datas(89)) : Actualiza(AddressOf Actualiza_2013_04_08, "2009.110", pkEscola)
                    Case data.Equals(Datas(90)) : Actualiza(AddressOf Actualiza_2013_04_15, "2009.111", pkEscola)
                    Case data.Equals(Datas(91)) : Actualiza(AddressOf Actualiza_2013_04_19, "2009.112", pkEscola)
                    Case data.Equals(Datas(92)) : Actualiza(AddressOf Actualiza_2013_05_10, "2009.113", pkEscola)
                    Case data.Equals(Datas(93)) : Actualiza(AddressOf Actualiza_2013_05_28, "2009.114", pkEscola)
                    Case data.Equals(Datas(94)) : Actualiza(AddressOf Actualiza_2013_06_06, "2009.115", pkEscola)
                    Case data.Equals(Datas(95)) : Actualiza(AddressOf Actualiza_2013_06_07, "2009.116", pkEscola)
                    Case data.Equals(Datas(96)) : Actualiza(AddressOf Actualiza_2013_06_19, "2009.117", pkEscola)
                    Case data.Equals(Datas(97)) : Actualiza(AddressOf Actualiza_2013_06_20, "2009.118", pkEscola)
                    Case data.Equals(Datas(98)) : Actualiza(AddressOf Actualiza_2013_06_24, "2009.119", pkEscola)
                    Case data.Equals(Datas(99)) : Actualiza(AddressOf Actualiza_2013_06_26, "2009.120", pkEscola)
                    Case data.Equals(Datas(100)) : Actualiza(AddressOf Actualiza_2013_06_27, "2009.121", pkEscola)
                    ' This is the last step, and its version 2009.122 is the threshold checked
                    ' above. Once it is recorded, every later call for this school returns before
                    ' this Select. A step added after it needs a higher version and a raised
                    ' threshold, or it would never be reached for such a school.
                    Case data.Equals(Datas(101)) : Actualiza(AddressOf Actualiza_2013_07_17, "2009.122", pkEscola)
                End Select
            Catch ex As Exception
                ' Reached only for exceptions raised outside the private Actualiza, which catches
                ' its own. These are logged under a general label rather than a version, and the
                ' list gathered so far is still returned.
                EscreveLogErro("Actualização Geral", ex.Message)
            End Try
            ' When no date matches, this method adds nothing to the list itself, so the caller
            ' gets back whatever the steps and helpers added, possibly nothing.
            Return ListaErrosActualizacaoWeb
        End Function

        ''' <summary>
        ''' Skips a version already recorded for the school; records it after the step returns
        ''' without logging an error.
        ''' </summary>
        Private Sub Actualiza(passo As Action, versao As String, pkEscola As Integer)
            ' A step that throws goes to the Catch before GravaVersao, so its version stays
            ' unrecorded and a later call with the same date runs the step again.
            Try
                ' Checked per school and version: if this version is already recorded for
                ' pkEscola, the step is not run at all, so repeating a date does not repeat a
                ' successful step.
                If VerificaVersaoWebExiste(versao, pkEscola) Then Return
                ' Steps report trouble by adding to ListaErrosActualizacaoWeb rather than
                ' throwing, so success is judged by whether the list grew. For example, 2 errors
                ' before and 3 after means the step failed and its version is not recorded.
                Dim errosAntes As Integer = ListaErrosActualizacaoWeb.Count
                ' Calls the step through the Action passed by the public Actualiza. An Action
                ' takes no arguments, so pkEscola is not handed to it.
                passo()
                ' Recording only on an unchanged error count is what lets a failed step be
                ' retried. A step may therefore run more than once against the same database until
                ' it succeeds.
                If ListaErrosActualizacaoWeb.Count = errosAntes Then GravaVersao(pkEscola, versao)
            Catch ex As Exception
                ' The version string is the log label, so a logged failure names the step that
                ' threw.
                EscreveLogErro(versao, ex.Message)
            End Try
        End Sub

    End Class
End Namespace
