' Version 2013.406 step whose only change is one CriaNovoRegistoBP_Bancos call with a four-digit
' code string and a name. ChildRun first queries Versao for Ver equal to Version() and returns
' without making that call if a row comes back.
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013406
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.406"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 9, 22, 19, 0, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.406"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sql = "SELECT PK_Versao " &
                      "FROM Versao " &
                      "WHERE (Ver = @Version) " &
                      "GROUP BY PK_Versao"
            ' Version() supplies the @Version parameter, so its text decides which Versao row
            ' counts as already applied. GROUP BY only collapses duplicates and never changes
            ' whether the count is zero.
            Dim versao As DataTable = Q(BdItem.DefaultPessoal, sql, Parameter("Version", Version))

            ' Verifica se já existe
            If versao.Rows.Count > 0 Then Exit Sub


            '***************************************************************************************************

            ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("0006", "BEST BANK")

            '***************************************************************************************************


        End Sub

    End Class
End Namespace
