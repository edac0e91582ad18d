' Version 2013.410 step with a single data correction on TabelaIRS, applied only when Versao has
' no row for Version().
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013410
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.410"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 10, 8, 17, 10, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.410"
        End Function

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

            sql = "UPDATE TabelaIRS SET TaxaEfetivaMensal = 0.054 WHERE (AnoCivil = 2025) AND (Tipo = 'T2') AND (TaxaEfetivaMensal = 0.055)"
            X(BdItem.DefaultPessoal, sql, EmptyParam)


            '***************************************************************************************************


        End Sub

    End Class
End Namespace
