Imports InovarMais.Core

Namespace LorroTix

    ''' <summary>
    ''' Base of the FM_* upgrade steps (Formações Modulares): as EFAHelper, with the versions in the
    ''' D_Versao of the database its steps name (Educacao_Formacao_Adultos).
    ''' </summary>
    Friend MustInherit Class FMHelper : Inherits DBHelper

        ''' <summary>
        ''' These Shared fields belong to FMHelper alone, so its cache is separate from EFAHelper's
        ''' even when both run for the same school.
        ''' </summary>
        Private Shared _pkEscola As Integer
        Private Shared Versoes As HashSet(Of String)

        MustOverride Sub ChildRun(pkEscola As Integer)
        MustOverride Function Version() As String

        Sub New()
            MyBase.New([Shared].BdItem.Educacao_Formacao_Adultos)
        End Sub

        Sub MotherRun(pkEscola As Integer)
            ' Switching school discards the cached versions so they are reloaded for the new one.
            If pkEscola <> _pkEscola Then Versoes = Nothing
            _pkEscola = pkEscola
            If VerificaVersaoJaExiste(Version()) Then Exit Sub
            ChildRun(pkEscola)
            ' The version is recorded only after ChildRun returns; an exception leaves it
            ' unrecorded, so the step runs again.
            SQL.X([Shared].BdItem.Educacao_Formacao_Adultos, "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@FK_Escola, @Versao, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')", SQL.Parameter("FK_Escola", pkEscola), SQL.Parameter("Versao", Version()))
            Versoes.Add(Version())
        End Sub

        Private Shared Function VerificaVersaoJaExiste(versao As String) As Boolean
            ' The first check for a school loads all of its D_Versao rows; later checks look only
            ' at the set.
            If Versoes Is Nothing Then
                Versoes = New HashSet(Of String)
                For Each row As DataRow In SQL.Q([Shared].BdItem.Educacao_Formacao_Adultos, "SELECT Versao FROM D_Versao WHERE FK_Escola = @FK_Escola", SQL.Parameter("FK_Escola", _pkEscola)).Rows
                    Versoes.Add(CStr(row(0)))
                Next
            End If
            Return Versoes.Contains(versao)
        End Function

    End Class

End Namespace
