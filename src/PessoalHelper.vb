Namespace LorroTix

    ''' <summary>
    ''' Base class for upgrade steps on the Pessoal database. Subclasses supply Version and ChildRun;
    ''' MotherRun skips a version already in the Versao table (Ver, Data, Hora), the table that
    ''' DALPESSOAL.ActualizacoesService keeps. The payroll fixes the steps call are the Shared
    ''' members of DALPESSOAL.ActualizacoesFuncoes (imported by the project).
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

        ''' <summary>
        ''' As DBHelper.CriaTabela (the audit columns are appended); False when the table exists.
        ''' </summary>
        Overloads Shared Function CriaTabela(tabela As String, campos As Dictionary(Of String, String), identityName As String) As Boolean
            Return New DBHelper(BdItem.Pessoal).CriaTabela(tabela, campos, identityName)
        End Function

        Overloads Shared Function VerificaExisteTabela(tabela As String) As Boolean
            Return New DBHelper(BdItem.Pessoal).VerificaExisteTabela(tabela)
        End Function

        ''' <summary>
        ''' valorDefault is SQL text ("0", "''", "'x'") that fills the new column in the rows already
        ''' there. False when the column exists.
        ''' </summary>
        Overloads Function CriaCampo(campo As String, tabela As String, tipo As String, valorDefault As String) As Boolean
            If Not CriaCampo(campo, tabela, tipo) Then Return False
            If Not String.IsNullOrEmpty(valorDefault) Then SQL.X(BdItem.Pessoal, "UPDATE " & tabela & " SET " & campo & " = " & valorDefault & " WHERE " & campo & " IS NULL")
            Return True
        End Function

        ''' <summary>
        ''' {3, 7} gives "(3, 7)"; with valuesToInclude "-1" it gives "(3, 7, -1)"; nothing gives "(-1)".
        ''' </summary>
        Function BuildIN(values As IEnumerable, Optional valuesToInclude As String = "") As String
            Dim result As String = ""
            For Each val As Object In values
                result &= ", " & val
            Next
            If valuesToInclude <> "" Then result &= ", " & valuesToInclude
            If result.Length < 3 Then Return "(-1)"
            Return "(" & result.Substring(2) & ")"
        End Function

    End Class

End Namespace
