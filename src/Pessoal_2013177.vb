' Looks up three absence types by a number and a description with GetPKFalta. Each key is then
' passed to ColocaFaltasQueDescontamNoTempoServico along with seven zero arguments. The version
' check comes first, and each lookup is followed at once by its matching call.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.[Shared]
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013177 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.177"

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 1, 23, 18, 10, 0)
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2013.177"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim strSQL As String

        strSQL = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' The description strings are passed exactly as written, including the trailing space here
        ' and the double space in the third lookup. Editing them changes what GetPKFalta is asked
        ' for.
        Dim sasfe = ActualizacoesFuncoes.GetPKFalta(7, "ASSISTÊNCIA FAMILIAR > 12 ANOS ")
        ActualizacoesFuncoes.ColocaFaltasQueDescontamNoTempoServico(0, 0, 0, 0, 0, 0, 0, sasfe)

        ' Same pattern as above with a different number and description; the seven zeros are
        ' identical across all three calls.
        Dim doe = ActualizacoesFuncoes.GetPKFalta(1, "DOENÇA")
        ActualizacoesFuncoes.ColocaFaltasQueDescontamNoTempoServico(0, 0, 0, 0, 0, 0, 0, doe)

        Dim doejm = ActualizacoesFuncoes.GetPKFalta(10, "DOENÇA  - JUNTA MÉDICA")
        ActualizacoesFuncoes.ColocaFaltasQueDescontamNoTempoServico(0, 0, 0, 0, 0, 0, 0, doejm)
    End Sub

End Class
End Namespace
