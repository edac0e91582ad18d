Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix

    ''' <summary>
    ''' Base class for the Caderneta upgrade steps on the EnsinoBasico database. Versions are kept in
    ''' D_VersaoCaderneta, the table of the older DALCADERNETA service, whose last release is 2013.001.
    ''' </summary>
    Friend MustInherit Class CadernetaHelper : Inherits DBHelper

        Private Shared _pkEscola As Integer
        Private Shared Versoes As HashSet(Of String)

        MustOverride Sub ChildRun(pkEscola As Integer)
        MustOverride Function Version() As String

        Sub New()
            MyBase.New(InovarMais.Core.Shared.BdItem.EnsinoBasico)
        End Sub

        ''' <summary>
        ''' Runs ChildRun once per version; the version is recorded only after ChildRun returns.
        ''' </summary>
        Sub MotherRun(pkEscola As Integer)
            If pkEscola <> _pkEscola Then Versoes = Nothing
            _pkEscola = pkEscola
            If VerificaVersaoJaExiste(Version()) Then Exit Sub
            ChildRun(pkEscola)
            GravaVersao(Version())
        End Sub

        Function By() As String
            Return "GALMELIO+AZ - Caderneta - {0}".FormatWith(Version)
        End Function

        Private Shared Sub GravaVersao(versao As String)
            If VerificaVersaoJaExiste(versao) Then Exit Sub
            SQL.X(InovarMais.Core.Shared.BdItem.EnsinoBasico, "INSERT INTO D_VersaoCaderneta (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@FK_Escola, @Versao, GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ')", SQL.Parameter("FK_Escola", _pkEscola), SQL.Parameter("Versao", versao))
            Versoes.Add(versao)
        End Sub

        Private Shared Function GetVersoes() As HashSet(Of String)
            If Versoes IsNot Nothing Then Return Versoes

            Dim dt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.EnsinoBasico, "SELECT Versao FROM D_VersaoCaderneta WHERE FK_Escola = @FK_Escola", SQL.Parameter("FK_Escola", _pkEscola))
            Versoes = New HashSet(Of String)
            For Each row As DataRow In dt.Rows
                Versoes.Add(CStr(row(0)))
            Next
            Return Versoes
        End Function

        Public Shared Function VerificaVersaoJaExiste(version As String) As Boolean
            Return GetVersoes().Contains(version)
        End Function

    End Class

End Namespace
