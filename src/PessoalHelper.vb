Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

    ''' <summary>
    ''' Base class for upgrade steps on the Pessoal database. Subclasses supply Version and ChildRun;
    ''' MotherRun skips a version already in the Versao table (Ver, Data, Hora), the table that
    ''' DALPESSOAL.ActualizacoesService keeps.
    ''' </summary>
    Friend MustInherit Class PessoalHelper : Inherits DBHelper

        MustOverride Sub ChildRun(pkEscola As Integer)
        MustOverride Function Version() As String

        Sub New()
            MyBase.New(BdItem.Pessoal)
        End Sub

        Sub MotherRun(pkEscola As Integer)
            If VerificaVersaoJaExiste(Version()) Then Exit Sub
            ChildRun(pkEscola)
            ' Recorded only after ChildRun returns, so a failing step runs again next time.
            GravaVersao(Version())
        End Sub

        ''' <summary>
        ''' For version "2013.072" this gives "INOVAR+AZ - Pessoal - 2013.072".
        ''' </summary>
        Function By() As String
            Return "INOVAR+AZ - Pessoal - " & Version()
        End Function

        Shared Function VerificaVersaoJaExiste(versao As String) As Boolean
            Return SQL.Q(BdItem.Pessoal, "SELECT PK_Versao FROM Versao WHERE (Ver = @Versao) GROUP BY PK_Versao", SQL.Parameter("Versao", versao)).Rows.Count > 0
        End Function

        Private Shared Sub GravaVersao(versao As String)
            SQL.X(BdItem.Pessoal, "INSERT INTO Versao (Ver, Data, Hora) VALUES (@Versao, @Data, @Hora)", SQL.Parameter("Versao", versao), SQL.Parameter("Data", Date.Now.Date), SQL.Parameter("Hora", Date.Now))
        End Sub

    End Class

End Namespace
