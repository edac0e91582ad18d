' Adds two family-assistance absences, F97 and F98, to the Pessoal database and gives each its
' salary-discount and service-time records. For each one the order is fixed: create the absence,
' look its key up again by code and exact name, and write the two dependent records only when that
' key is nonzero. The whole method is skipped when Versao already holds a row for Version.
Imports InovarMais
Imports InovarMais.Core
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Friend Class Pessoal_2013207
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.207"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 12, 2, 17, 0, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2013.207"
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

        ' cria duas novas letras
        ' F97	ASSISTÊNCIA FAMILIAR 100% - (não releva para o cômputo do período máximo)
        ' F98	ASSISTÊNCIA FAMILIAR 65% - (não releva para o cômputo do período máximo)

        ActualizacoesFuncoes.CriaNovaFalta("6", "F97", "ASSISTÊNCIA FAMILIAR 100% - (não releva para o cômputo do período máximo)")

        Dim PkFaltaAssistencia100 As Integer

        ' The same code and name given to CriaNovaFalta are used to fetch the new key, here with
        ' the code as a number rather than as text.
        PkFaltaAssistencia100 = ActualizacoesFuncoes.GetPKFalta(6, "ASSISTÊNCIA FAMILIAR 100% - (não releva para o cômputo do período máximo)")

        If PkFaltaAssistencia100 <> 0 Then
            ' This record differs from the one written for F98 only in the thirteenth flag after
            ' the key: 1 here against 4 there.
            ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamVencimento(PkFaltaAssistencia100, 1, 0, 0, 0, 0, 1, 1, 0, 0, 0, 0, 1, 1, 0, 0, 0, _LogVersao)
            ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico(PkFaltaAssistencia100, 0, 0, 0, 0, 0, 0, 0, _LogVersao)
        End If

        ' F98 gets CodME 68 where F97 got 6; Pessoal_2013208 later moves the 100% absence to code
        ' 68 as well.
        ActualizacoesFuncoes.CriaNovaFalta("68", "F98", "ASSISTÊNCIA FAMILIAR 65% - (não releva para o cômputo do período máximo)")

        Dim PkFaltaAssistencia65 As Integer

        PkFaltaAssistencia65 = ActualizacoesFuncoes.GetPKFalta(68, "ASSISTÊNCIA FAMILIAR 65% - (não releva para o cômputo do período máximo)")

        If PkFaltaAssistencia65 <> 0 Then
            ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamVencimento(PkFaltaAssistencia65, 1, 0, 0, 0, 0, 1, 1, 0, 0, 0, 0, 1, 4, 0, 0, 0, _LogVersao)
            ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico(PkFaltaAssistencia65, 0, 0, 0, 0, 0, 0, 0, _LogVersao)
        End If

    End Sub

End Class
End Namespace
