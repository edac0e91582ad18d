' Wraps AtualizacaoAccoesDisciplinares behind a parameterless Run, which builds a fresh instance
' and calls its Run with False. ChildRun does nothing and Version returns an empty string.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports InovarMais.Core.Escola

Namespace LorroTix
Partial Friend Class AccoesDisciplinares
    Inherits IdentHelper

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        Dim atualizacao = New AtualizacaoAccoesDisciplinares()
        atualizacao.Run(False)
    End Sub
End Class
End Namespace
