' Renames two absence types in the Pessoal database for version 2013.249 and adjusts their
' settings. After the same Versao and Escola NC guards as the neighbouring updates, ChildRun looks
' up each type by a number and a name, trying the name with a trailing space first and then
' without it. A found type is renamed and passed to UpdateTipoPercentagemParentalidade, while a
' lookup returning 0 is treated as not found and skipped. UpdateFaltaDiasUteis runs last in every
' case.
Imports System.Data.SqlClient
Imports InovarMais.Avaliacoes.DAL
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix


    Friend Class Pessoal_2013249
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Passed to UpdateTipoPercentagemParentalidade so its changes carry this update's tag.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.249"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 1, 4, 18, 50, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.249"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            query = "SELECT NC FROM Escola GROUP BY NC"
            dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            If dt.Rows.Count > 0 Then If dt.Rows(0).Try("NC", "0") = "600063500" Then Return


            Dim fkTipoFalta As Integer = 0
            ' The trailing-space spelling is tried first, and a 0 result falls back to the trimmed
            ' spelling.
            fkTipoFalta = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(6, "ASSISTÊNCIA A FILHOS < 12 ANOS ")
            If fkTipoFalta = 0 Then
                fkTipoFalta = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(6, "ASSISTÊNCIA A FILHOS < 12 ANOS")
            End If
            ' 0 means neither spelling matched, so no rename or percentage update is attempted.
            If fkTipoFalta <> 0 Then
                LorroTix.DALPESSOAL.ActualizacoesFuncoes.CorrigeNomeFalta(fkTipoFalta, "", "ASSISTÊNCIA FAMILIAR < 12 ANOS")
                LorroTix.DALPESSOAL.ActualizacoesFuncoes.UpdateTipoPercentagemParentalidade(1, fkTipoFalta, _LogVersao)
            End If

            ' Same two-step lookup for the second type; fkTipoFalta is reused and overwritten
            ' here.
            fkTipoFalta = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(7, "ASSISTÊNCIA A FILHOS > 12 ANOS ")
            If fkTipoFalta = 0 Then
                fkTipoFalta = LorroTix.DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(7, "ASSISTÊNCIA A FILHOS > 12 ANOS")
            End If
            If fkTipoFalta <> 0 Then
                LorroTix.DALPESSOAL.ActualizacoesFuncoes.CorrigeNomeFalta(fkTipoFalta, "", "ASSISTÊNCIA FAMILIAR > 12 ANOS")
                LorroTix.DALPESSOAL.ActualizacoesFuncoes.UpdateTipoPercentagemParentalidade(1, fkTipoFalta, _LogVersao)
            End If

            ' Runs whether or not either absence type was found.
            LorroTix.DALPESSOAL.ActualizacoesFuncoes.UpdateFaltaDiasUteis(54, 0)

        End Sub

    End Class


End Namespace
