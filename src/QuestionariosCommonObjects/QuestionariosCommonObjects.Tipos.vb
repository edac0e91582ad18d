' Holds the shared question contract and the enumerations for questionnaires. Through the
' interface, a question reports its text and its answer object, and answers several yes/no checks
' about validity, nullity and whether it can be answered. The enums name validation kinds, log
' actions, answer types and user roles. Description attributes give display text, and members
' without one carry none.
Imports System
Imports System.ComponentModel

Namespace LorroTix.QuestionariosCommonObjects
Public Interface IEuSouUmaPergunta
    Function RespostaInvalida() As Boolean
    Function Resposta() As QPerguntaComRespostas
    Function Pergunta() As String
    Function RespostaNula() As Boolean
    Function RegistosDistintosPorUtilizador() As Boolean
    Function PodeSerRespondida() As Boolean
End Interface

Public Enum QPerguntaTipoValidacao
    Nenhum
    NIF
    Email
    AnoLetivo
End Enum

''' <summary>
''' There are no explicit values, so Criada is 0 and Eliminar is 6.
''' </summary>
Public Enum QTipoAccaoLog
    Criada
    Alterada
    <Description("Submissão")> Submissao
    <Description("Submissão anulada")> SubmissaoAnulada
    Encerramento
    <Description("Encerramento anulado")> EncerramentoAnulado
    <Description("Eliminar")> Eliminar
End Enum

Public Enum QTipoDeResposta
    ''' <summary>
    ''' Numbering starts at 1, so the members run 1 to 12 in order: OpcaoUnica is 2 and
    ''' NumericoMultiplo is 12. Inserting a member renumbers every later one.
    ''' </summary>
    <Description("Texto")> Texto = 1
    <Description("Opção única (Caixa de seleção)")> OpcaoUnica
    <Description("Opção única")> OpcaoUnicaRadioButton
    <Description("Múltiplas opções")> OpcaoMultipla
    <Description("Múltiplos registos (texto)")> MultiplaRespostaTextoData
    <Description("Numérico")> Numerico
    Data
    CodigoPostal
    DistritoConcelhoFreguesia
    Informacao
    Ficheiro
    <Description("Múltiplos registos (numérico)")> NumericoMultiplo
End Enum

''' <summary>
''' There are no explicit values, so Consulta is 0 and CoordenadorDT is 7.
''' </summary>
Public Enum QTipoUtilizador
    Consulta
    <Description("Diretor de Turma")> DiretorTurma
    <Description("Orientador CEdu")> Orientador
    Encaminhador
    <Description("Equipa de gestão")> EquipaGestao
    Acompanhante
    <Description("Administrador CEdu")> AdministradorCEdu
    <Description("Coordenador DT")> CoordenadorDT
End Enum
End Namespace
