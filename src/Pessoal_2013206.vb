' Renames the absence with CodME 68 and the short family-assistance name to its longer form on the
' Pessoal database. The Versao guard runs first, then a key lookup by code and old name. The
' rename only runs when that lookup gives a nonzero key.
Imports InovarMais
Imports InovarMais.Core
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Friend Class Pessoal_2013206
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.206"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 11, 30, 15, 40, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2013.206"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String

        sqlText = "SELECT PK_Versao FROM Versao " &
              "WHERE (Ver = '" & Version() & "') " &
              "GROUP BY PK_Versao"


        Dim dt As DataTable
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        ' A Versao row for this version means the rename was already applied.
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' renomeio letra: F91 | COD ME 68 : ASSISTÊNCIA FAMILIAR < 12 ANOS (DL 10A/2020 - Encerramento Escolas)
        Dim PkFaltaAssistencia As Integer

        PkFaltaAssistencia = ActualizacoesFuncoes.GetPKFalta(68, "ASSISTÊNCIA FAMILIAR < 12 ANOS (DL 10A/2020)")

        ' A zero key is taken as no absence found, so the method ends without calling the rename.
        If PkFaltaAssistencia = 0 Then Exit Sub

        ' The old name is passed alongside the key, and the new name keeps the old one as its
        ' prefix.
        ActualizacoesFuncoes.CorrigeNomeFalta(PkFaltaAssistencia,
                                              "ASSISTÊNCIA FAMILIAR < 12 ANOS (DL 10A/2020)",
                                              "ASSISTÊNCIA FAMILIAR < 12 ANOS (DL 10A/2020 - Encerramento Escolas)")
    End Sub

End Class
End Namespace
