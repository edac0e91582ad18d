' Renames three union-activity absence types from 'ACTIVIDADE' to 'ATIVIDADE' in the Pessoal
' database. For each one, ChildRun first looks up the record's key with GetPKFalta using a number
' and the old name. It then passes that key, the old name and the new name to CorrigeNomeFalta.
' Nothing runs when Versao already lists Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013171 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.171"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 11, 21, 10, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.171"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)


        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' Returns before any lookup when the step was already applied.
        If ds.Rows.Count > 0 Then Return

        ' Reused for all three lookups. Each rename must follow its own GetPKFalta call so that it
        ' receives the key matching its old name.
        Dim pkFalta As Integer
        pkFalta = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(49, "ACTIVIDADE SINDICAL - DELEGADO")
        DALPESSOAL.ActualizacoesFuncoes.CorrigeNomeFalta(pkFalta, "ACTIVIDADE SINDICAL - DELEGADO", "ATIVIDADE SINDICAL - DELEGADO")

        pkFalta = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(50, "ACTIVIDADE SINDICAL - DIRIGENTE")
        DALPESSOAL.ActualizacoesFuncoes.CorrigeNomeFalta(pkFalta, "ACTIVIDADE SINDICAL - DIRIGENTE", "ATIVIDADE SINDICAL - DIRIGENTE")

        pkFalta = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(48, "ACTIVIDADE SINDICAL - REUNIÕES")
        DALPESSOAL.ActualizacoesFuncoes.CorrigeNomeFalta(pkFalta, "ACTIVIDADE SINDICAL - REUNIÕES", "ATIVIDADE SINDICAL - REUNIÕES")


    End Sub


End Class
End Namespace
