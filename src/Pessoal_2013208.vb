' Relabels the two family-assistance absences created by Pessoal_2013207. The 100% one becomes
' letter F100 with CodME 68, and the 65% one becomes F101, keeping CodME 68. Each absence is found
' by its code and full name, and its Faltas row is updated by primary key only when that key is
' nonzero. Nothing runs when Versao already records this version.
Imports InovarMais
Imports InovarMais.Core
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Friend Class Pessoal_2013208
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.208"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 12, 4, 14, 0, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2013.208"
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

        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' renomeio letra: F??? | COD ME 6 : ASSISTÊNCIA FAMILIAR 100% - (não releva para o cômputo do período máximo)
        ' para: F100 | COD ME 68

        Dim PkFaltaAssistencia100 As Integer

        ' The 100% absence is still looked up under code 6, because the UPDATE below is what moves
        ' it to 68.
        PkFaltaAssistencia100 = ActualizacoesFuncoes.GetPKFalta(6, "ASSISTÊNCIA FAMILIAR 100% - (não releva para o cômputo do período máximo)")

        If PkFaltaAssistencia100 <> 0 Then
            sqlText = "UPDATE Faltas SET CodME = 68, Letra = 'F100' WHERE (PK_Falta = " & PkFaltaAssistencia100 & ")"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)
        End If


        ' renomeio letra: F??? | COD ME 68 : ASSISTÊNCIA FAMILIAR 65% - (não releva para o cômputo do período máximo)
        ' para: F101 | COD ME 68

        Dim PkFaltaAssistencia65 As Integer

        ' After the first update both absences share CodME 68, so only the name tells them apart
        ' here.
        PkFaltaAssistencia65 = ActualizacoesFuncoes.GetPKFalta(68, "ASSISTÊNCIA FAMILIAR 65% - (não releva para o cômputo do período máximo)")

        If PkFaltaAssistencia65 <> 0 Then
            ' Only Letra changes, since this absence already has CodME 68.
            sqlText = "UPDATE Faltas SET Letra = 'F101' WHERE (PK_Falta = " & PkFaltaAssistencia65 & ")"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)
        End If

    End Sub

End Class
End Namespace
