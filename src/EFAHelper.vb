Imports InovarMais.Core

Namespace LorroTix

    ''' <summary>
    ''' Base of the EFA_* upgrade steps: MotherRun skips a version already recorded in the EFA
    ''' database's D_Versao (the table the old DALEducacaoFormacaoAdultos service writes), else runs
    ''' ChildRun and records the version.
    ''' </summary>
    Friend MustInherit Class EFAHelper : Inherits DBHelper

        ''' <summary>
        ''' _pkEscola and Versoes are Shared, so all EFA_* steps share one cache of recorded
        ''' versions, kept for the school last passed to MotherRun.
        ''' </summary>
        Private Shared _pkEscola As Integer
        Private Shared Versoes As HashSet(Of String)

        MustOverride Sub ChildRun(pkEscola As Integer)
        MustOverride Function Version() As String

        Sub New()
            MyBase.New([Shared].BdItem.EFA)
        End Sub

        Sub MotherRun(pkEscola As Integer)
            ' A different school drops the cache, so VerificaVersaoJaExiste reloads D_Versao for
            ' that school.
            If pkEscola <> _pkEscola Then Versoes = Nothing
            _pkEscola = pkEscola
            If VerificaVersaoJaExiste(Version()) Then Exit Sub
            ' If ChildRun throws, GravaVersao is not reached, so the step runs again on the next
            ' call.
            ChildRun(pkEscola)
            GravaVersao(Version())
        End Sub

        ''' <summary>
        ''' Shared wrappers that each build a DBHelper on the EFA database, so they can be called
        ''' without a step instance.
        ''' </summary>
        Shared Shadows Function VerificaExisteTabela(table As String) As Boolean
            Return New DBHelper([Shared].BdItem.EFA).VerificaExisteTabela(table)
        End Function

        Shared Shadows Function CriaTabela(tabela As String, schema As Dictionary(Of String, String), Optional identityName As String = "") As Boolean
            Return New DBHelper([Shared].BdItem.EFA).CriaTabela(tabela, schema, identityName)
        End Function

        Private Shared Sub GravaVersao(versao As String)
            ' Versoes is already loaded at this point, because MotherRun calls
            ' VerificaVersaoJaExiste before ChildRun and this insert.
            SQL.X([Shared].BdItem.EFA, "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@FK_Escola, @Versao, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')", SQL.Parameter("FK_Escola", _pkEscola), SQL.Parameter("Versao", versao))
            Versoes.Add(versao)
        End Sub

        Shared Function VerificaVersaoJaExiste(versao As String) As Boolean
            ' D_Versao is read once per school; later checks use only the in-memory set.
            If Versoes Is Nothing Then
                Versoes = New HashSet(Of String)
                For Each row As DataRow In SQL.Q([Shared].BdItem.EFA, "SELECT Versao FROM D_Versao WHERE FK_Escola = @FK_Escola", SQL.Parameter("FK_Escola", _pkEscola)).Rows
                    Versoes.Add(CStr(row(0)))
                Next
            End If
            Return Versoes.Contains(versao)
        End Function

    End Class

End Namespace
