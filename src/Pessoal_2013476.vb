' Rewrites the six income bands of the family subsidy table in the Pessoal database, once per
' version. ChildRun exits when Versao already contains Version(). Otherwise it calls
' CorrigeValorTabelaSubsidioFamiliar once per band. Each call passes a band key, the same year, a
' lower and upper bound, and _LogVersao. Run hands control to MotherRun.
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Pessoal_2013476
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' This text is passed unchanged to every band correction call below.
        ''' </summary>
        Dim _LogVersao As String = "Atualização 2013.476"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 23, 10, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.476"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim sSql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            Dim tb As DataTable = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Version", Version))
            ' An existing Versao row for "2013.476" skips all six corrections. Without it, the
            ' table is rewritten with these bounds.
            If tb.Rows.Count > 0 Then Exit Sub


            ' 2.2 Abono de Família - LEI N.º 50-A/2025
            ' ---------------------------------------------------------------------------------------
            ' Abono de Família
            ' 01 Opção -  Escalão A (Menor Rendimento)    -   0.00€ a 3657.50€
            ' 02 Opção -  Escalão B (Médio 1 Rendimento)  -   3.657.51€ a 7.315.00€
            ' 03 Opção -  Escalão C (Médio 2 Rendimento)  -   7.315.01€ a 12.435.50€
            ' 04 Opção -  Escalão D (Meio 3 Rendimento)   -   12.435.51€ a 18.287.50€
            ' 05 Opção -  Escalão E (Maior Rendimento)    -   18.287.51€ a 999.999.99€
            ' 06 Opção -  Escalão F (Maior Rendimento)    -   18.287.51€ a 99.999.999.99€
            ' ---------------------------------------------------------------------------------------

            DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2026, 0, 3657.5, _LogVersao)
            ' Each band starts one cent above the previous band's upper bound, so bands 1 to 5 do
            ' not overlap. For example, band 1 ends at 3657.5 and band 2 starts at 3657.51.
            DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2026, 3657.51, 7315, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2026, 7315.01, 12435.5, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2026, 12435.51, 18287.5, _LogVersao)
            DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", 2026, 18287.51, 999999.99, _LogVersao)
            ' Band "6" shares band 5's lower bound of 18287.51, and only its upper bound differs.
            ' The two ranges therefore overlap from 18287.51 up to 999999.99. The upper bound the
            ' code passes is 99999999.0.
            DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("6", 2026, 18287.51, 99999999.0, _LogVersao)

        End Sub

    End Class
End Namespace
