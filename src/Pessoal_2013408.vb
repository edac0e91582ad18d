' Version 2013.408 step that calls UpdateFaltaDiasUteis with 54 and 0 and registers one BP_Bancos
' record with code "0059". Both calls happen only after the Versao lookup on Version() has
' returned no rows.
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013408
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.408"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 10, 6, 9, 0, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.408"
        End Function

        ''' <summary>
        ''' IUpdateBD entry point that only passes the same pkEscola to the inherited MotherRun.
        ''' ChildRun in this class never reads pkEscola.
        ''' </summary>
        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sql = "SELECT PK_Versao " &
                      "FROM Versao " &
                      "WHERE (Ver = @Version) " &
                      "GROUP BY PK_Versao"
            Dim versao As DataTable = Q(BdItem.DefaultPessoal, sql, Parameter("Version", Version))

            ' Verifica se já existe
            If versao.Rows.Count > 0 Then Exit Sub


            '***************************************************************************************************

            ActualizacoesFuncoes.UpdateFaltaDiasUteis(54, 0)
            ' The code is passed as a string with leading zeros, in the same form as "0006" in
            ' Pessoal_2013406. Passing a number instead would drop the zeros.
            ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("0059", "CAIXA ECONÓMICA DA MISERICÓRDIA DE ANGRA DO HEROÍSMO, CAIXA ECONÓMICA BANCÁRIA, SA")

            '***************************************************************************************************


        End Sub

    End Class
End Namespace
