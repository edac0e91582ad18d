Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-10-22"

    Friend Class Regular_2012126
        Inherits RegularHelper : Implements IUpdateBD
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 22, 9, 0, 0)
            End Get
        End Property

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            'Trazer os valores que já existem na configuração
            Dim numeroMaximoMinutos As Long = 0

            ' Carries the global summary limit from D_Configuracao into the new per-class column.
            ' Only the first row is read, and with no rows numeroMaximoMinutos stays 0.
            Using dt = SQL.Q(BdItem.BD_2, "SELECT NumeroMaximoDiasParaFazerSumario Dias, NumeroMaximoMinutosParaFazerSumario Minutos FROM D_Configuracao", SQL.EmptyParam)
                If dt.Rows.Count > 0 Then
                    Dim dataMin As New DateTime(1900, 1, 1, 0, 0, 0)
                    ' Days and minutes are added to a fixed base date, and the gap is taken in
                    ' minutes: 2 days and 30 minutes give 2 × 1440 + 30 = 2910. Missing values
                    ' count as 0.
                    Dim dataTermino As Date = dataMin.AddDays(dt.Rows(0).Try("Dias", 0)).AddMinutes(dt.Rows(0).Try("Minutos", 0))

                    'Este valor vai ser em minutos, provavelmente.
                    numeroMaximoMinutos = DateDiff(DateInterval.Minute, dataMin, dataTermino)
                End If
            End Using

            'Criar campo da configuração
            CriaCampo("NumeroMaximoMinutosParaFazerSumario", "C_ConfiguracaoSumarioTurma", BDs.DataType.INT, numeroMaximoMinutos)

            'Criar o campo do número de minutos para sumários antecipados
            CriaCampo("NumeroMaximoMinutosParaRealizacaoSumarioAntecipada", "C_ConfiguracaoSumarioTurma", BDs.DataType.INT, "0")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.126"
        End Function
    End Class

#End Region

#End Region

End Namespace
