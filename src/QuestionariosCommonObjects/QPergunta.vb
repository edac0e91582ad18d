' A questionnaire question that holds its display text, section name, answer type and options,
' order, and flags for editing, printing, dependency and scoring. The parameterless constructor
' starts it as optional, deletable and deactivatable, with an empty option list and a text answer
' type. The other constructors all chain to the six-argument one. The text helpers combine Texto
' and Seccao for display and mark mandatory questions.
Imports ServiceStack.DataAnnotations

Imports InovarMais.Core.GalmelioMaisException

Namespace LorroTix.QuestionariosCommonObjects
Public Class QPergunta
    Public Property TipoValidacao As QPerguntaTipoValidacao
    Public Property Seccao As String
    Public Property ID As String
    Public Property Texto As String
    Public Property ToolTip As String
    Public Property TipoDeResposta As QTipoDeResposta
    Public Property OpcoesDeResposta As List(Of QOpcaoResposta)
    Public Property Ordem As Integer
    Public Property Ativo As Boolean = True
    Public Property RespostaObrigatoria As Boolean
    Public Property IncluirSeparador As Boolean

    Public Property Bloqueada As Boolean = False
    Public Property PodeSerApagado As Boolean
    Public Property PodeSerDesativada As Boolean

    '''<summary>
    ''' Indica se a pergunta deve ser considerada um grupo de colunas cujo registo único é o registo do utilizador
    ''' ou se deve ser considerada como uma coluna da tabela de registos sem considerera o utilizador
    ''' </summary>
    Public Property RegistosDistintosPorUtilizador As Boolean = False

    Public Property PodeSerRespondida As Boolean = True
    Public Property PodeSerEditada As Boolean = True
    Public Property PodeAlterarSeccao As Boolean = True

    Public Property DisponivelImpressoes As Boolean = True
    Public Property PerfisAutorizadosEdicao As List(Of QTipoUtilizador) = New List(Of QTipoUtilizador)
    Public Property MostrarTextoImpressoes As Boolean = True

    Public Property PerguntaDaQualDependoId As String
    Public Property PerguntaDaQualDependoResposta As String

    Public Property MaxLength As Integer

    Public Property UsaPontuacao As Boolean
    Public Property Pontuacao As Double?
    Public Property PontuacaoValidada As Boolean

    Public Sub New()
        Me.RespostaObrigatoria = False
        Me.PodeSerApagado = True
        Me.PodeSerDesativada = True
        Me.OpcoesDeResposta = New List(Of QOpcaoResposta)
        Me.TipoDeResposta = QTipoDeResposta.Texto
    End Sub

    Public Sub New(ordem As Integer, texto As String)
        ' A new GUID string becomes the ID, so every call yields a distinct id; the section is
        ' empty, the type is Texto and the answer is not mandatory.
        Me.New(Guid.NewGuid().ToString(), ordem, texto, "", QTipoDeResposta.Texto, False)
    End Sub

    Public Sub New(id As String, ordem As Integer, texto As String)
        Me.New(id, ordem, texto, "", QTipoDeResposta.Texto, False)
    End Sub

    Public Sub New(id As String, ordem As Integer, texto As String, nomeSeccao As String)
        Me.New(id, ordem, texto, nomeSeccao, QTipoDeResposta.Texto, False)
    End Sub

    Public Sub New(id As String, ordem As Integer, texto As String, nomeSeccao As String, tipo As QTipoDeResposta)
        Me.New(id, ordem, texto, nomeSeccao, tipo, False)
    End Sub

    ''' <summary>
    ''' This does not chain to the parameterless constructor, so OpcoesDeResposta stays Nothing and
    ''' PodeSerApagado and PodeSerDesativada stay False unless set later; property initialisers such
    ''' as Ativo and PodeSerRespondida = True still apply.
    ''' </summary>
    Public Sub New(id As String, ordem As Integer, texto As String, nomeSeccao As String, tipo As QTipoDeResposta, obrigatoria As Boolean)
        Me.ID = id
        Me.Seccao = nomeSeccao
        Me.Texto = texto
        Me.TipoDeResposta = tipo
        Me.Ordem = ordem
        Me.RespostaObrigatoria = obrigatoria
    End Sub

    Public Function GetTextoPerguntaOuSeccao() As String
        ' Falls back to the section name when the text is null or empty, as with the text-less
        ' Sim/Não questions that QSeccao builds.
        Return If(String.IsNullOrEmpty(Texto), Seccao, Texto)
    End Function

    ''' <summary>
    ''' Example: Seccao "Saúde" and Texto "Fuma?" give "Saúde: Fuma?"; if either is empty the other
    ''' is returned alone, and if both are empty Texto is returned.
    ''' </summary>
    Public Function GetTextoSeccaoMaisPergunta() As String
        If String.IsNullOrEmpty(Seccao) Then
            Return Texto
        ElseIf String.IsNullOrEmpty(Texto) Then
            Return Seccao
        End If
        Return String.Join(": ", Seccao, Texto)
    End Function

    Public Shared Function FormatTextoObrigatorio(texto As String) As String
        ' Appends " * " with a space on each side; a Nothing texto yields just " * ", because
        ' string concatenation treats Nothing as empty.
        Return texto + " * "
    End Function

    Public Function FormatTextoObrigatorio() As String
        ' Adds the marker only when RespostaObrigatoria is True; otherwise Texto is returned
        ' unchanged.
        Return If(RespostaObrigatoria, FormatTextoObrigatorio(Texto), Texto)
    End Function

End Class


End Namespace
