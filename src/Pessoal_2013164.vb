' Renames job titles in the Orgao table, plus one in the SAE table, from the 'Director'/'Direcção'
' spellings to 'Diretor'/'Direção'. All seven UPDATE statements are joined into one batch
' separated by semicolons and passed to X in a single call. The version check against Versao keeps
' the batch from running a second time.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013164 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.164"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 7, 31, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.164"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        If ds.Rows.Count > 0 Then Return

        ' Each UPDATE matches the exact old name. Rows that are already renamed or spelled
        ' differently are left alone, so repeating the batch changes nothing further.
        sql = "UPDATE Orgao SET nome_orgao = 'Presidente do Conselho Diretivo' WHERE nome_orgao = 'Presidente do Conselho Directivo'; "
        sql &= "UPDATE Orgao SET nome_orgao = 'Diretor' WHERE nome_orgao = 'Director'; "
        sql &= "UPDATE Orgao SET nome_orgao = 'Diretor Executivo' WHERE nome_orgao = 'Director Executivo'; "
        sql &= "UPDATE Orgao SET nome_orgao = 'Diretor Pedagógico' WHERE nome_orgao = 'Director Pedagógico'; "
        sql &= "UPDATE Orgao SET nome_orgao = 'Diretor Técnico-Pedagógico' WHERE nome_orgao = 'Director Técnico-Pedagógico'; "
        sql &= "UPDATE Orgao SET nome_orgao = 'Presidente da Direção Executiva' WHERE nome_orgao = 'Presidente da Direcção Executiva'; "
        ' Every earlier statement ends with '; ', which keeps the joined statements apart. This
        ' last one needs no separator.
        sql &= "UPDATE SAE SET nome_sae = 'Diretor' WHERE nome_sae = 'Director' "

        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

    End Sub

End Class
End Namespace
