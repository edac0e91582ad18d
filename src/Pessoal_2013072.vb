' Applies a one-off update to the Pessoal database that resets the overtime coefficient columns in
' the general salary tables for every calendar year from 2016 on. Run passes the school key to the
' inherited MotherRun, while ChildRun holds this update's own steps. ChildRun first looks for a
' Versao row whose Ver equals Version(). If one exists it returns at once, so the coefficients are
' written only when that version is absent. Otherwise it reads each AnoCivil from
' TabelaDadosGeraisVencimentos and sets eight coefficient columns for that year.
Imports InovarMais.Core.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Avaliacoes.Rotinas.AvaliacoesHelper.Shared
Imports InovarMais.Core.Interfaces
Imports InovarMais.Avaliacoes.Rotinas
Imports LorroTix.DALPESSOAL

Namespace LorroTix

    Friend Class Pessoal_2013072
        Inherits PessoalHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 7, 27, 10, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

            MotherRun(pkEscola)

        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            '   =========================================

            Dim list = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao", SQL.EmptyParam)

            '   2. Validar se esta actualizacao já foi efectuada
            If list.Rows.Count > 0 Then
                ' ChildRun writes no Versao row itself, so this guard stops a rerun only if that
                ' row is recorded elsewhere.
                Return
            End If

            '   ======================================
            '   INICIO ALTERACOES
            '   ======================================

            '   3. Efectuar actualizacoes da BD
            '   =======================================================

            list = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, "SELECT AnoCivil FROM TabelaDadosGeraisVencimentos WHERE (AnoCivil >= 2016)", SQL.EmptyParam)

            ' A year listed in several rows gets the same eight writes again, which leaves the
            ' same values in place.
            For Each Row As DataRow In list.Rows
                Dim AnoCivil As Integer = Row.Try("AnoCivil", 0)

                '   1. Rectifica Coeficientes de Horas Extra nas Tabela de Vencimento
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_D_1Diurno", 1.125)
                ' In each column family the first diurnal hour gets 1.125, the second diurnal hour
                ' 1.1875 and both nocturnal hours 1.25. The ND columns below repeat exactly these
                ' values.
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_D_2Diurno", 1.1875)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_D_1Noct", 1.25)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_D_2Noct", 1.25)

                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_ND_1Diurno", 1.125)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_ND_2Diurno", 1.1875)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_ND_1Noct", 1.25)
                ActualizacoesFuncoes.RectificaCoeficienteHorasExtrasTabelasGeraisVencimentos(AnoCivil, "Coef_ND_2Noct", 1.25)
            Next

            '   ======================================
            '   FIM ALTERACOES
            '   ======================================

        End Sub

        Public Overrides Function Version() As String
            ' Compared word for word with Versao.Ver in ChildRun's lookup query.
            Return "2013.072"
        End Function

    End Class


End Namespace
