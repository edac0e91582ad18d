' Hides family-allowance table rows in the Pessoal database for version 2013.250 by negating them
' rather than deleting them. ChildRun returns when Versao already records this version; unlike the
' preceding updates, it has no Escola NC check. Each TabelaSubsidioFamiliar row from 2021 onward
' with NomeEscalao '6' is updated by primary key and stamped with _LogVersao.
Imports System.Data.SqlClient
Imports InovarMais.Avaliacoes.DAL
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix


    Friend Class Pessoal_2013250
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.250"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 1, 5, 19, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.250"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            query = "SELECT PK_TabelaSubsidioFamiliar FROM TabelaSubsidioFamiliar "
            ' NomeEscalao is compared as text, so only the exact string '6' matches.
            query &= "WHERE (AnoCivil >= 2021) AND (NomeEscalao = '6') "
            dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            For Each item As DataRow In dt.Rows
                ' For example, AnoCivil 2021 with NomeEscalao '6' becomes -2021 and '-6'. The
                ' negative year and prefixed name no longer satisfy the filter above, so these
                ' rows are not matched again.
                query = "UPDATE TabelaSubsidioFamiliar SET AnoCivil = -1 * AnoCivil, NomeEscalao = '-' + NomeEscalao, ModifiedON = GETDATE(), ModifiedBy = '" & _LogVersao & "' " _
                    & "WHERE (PK_TabelaSubsidioFamiliar = " & item.Try("PK_TabelaSubsidioFamiliar", 0) & ") "
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            Next

        End Sub

    End Class

End Namespace
