Imports ServiceStack.DataAnnotations

Imports InovarMais.Core.GalmelioMaisException

Namespace LorroTix.QuestionariosCommonObjects
''' <summary>
''' Classe que define uma opção de resposta para uma dada pergunta.
''' Exemplo: considere-se uma pergunta: É casado? que pode ter como resposta: Sim / Não.
'''          Sim e Não são instanciadas em objectos destas classes.
''' </summary>
Public Class QOpcaoResposta
    Public Property ID As String
    Public Property Valor As String
    Public Property AceitaTextoLivre As Boolean = False
    Public Property Ordem As Integer = 0
    Public Property Pontuacao As Double?


    Public Sub New()

    End Sub

    Public Sub New(id As String, texto As String, aceitaTextoLivre As Boolean, ordem As Integer)
        Me.ID = id
        Me.Valor = texto
        Me.AceitaTextoLivre = aceitaTextoLivre
        Me.Ordem = ordem
    End Sub

    Public Sub New(id As String, texto As String, aceitaTextoLivre As Boolean)
        Me.New(id, texto, aceitaTextoLivre, 0)
    End Sub

    Public Sub New(id As String, texto As String, ordem As Integer)
        Me.New(id, texto, False, ordem)
    End Sub

    Public Sub New(id As String, texto As String)
        Me.New(id, texto, False, 0)
    End Sub

    ''' <summary>
    ''' Ids are the 1-based position as text, so {"Sim", "Não"} gives "1" and "2". They are unique
    ''' only within one call, duplicate texts still get distinct ids, and an empty sequence gives an
    ''' empty list. Ordem stays 0 and Pontuacao stays Nothing for every option.
    ''' </summary>
    Public Shared Function GetOpcoesFromTexto(opcoes As IEnumerable(Of String)) As List(Of QOpcaoResposta)
        Dim ret As List(Of QOpcaoResposta) = New List(Of QOpcaoResposta)
        Dim i As Integer = 0
        For Each o As String In opcoes
            i += 1
            Dim id As String = i.ToString
            ret.Add(New QOpcaoResposta(id, o))
        Next
        Return ret
    End Function

End Class
End Namespace
