' Holds the setup of class-plan sections and the content entered for each class.
' ConfiguradorPlanoTurma maps to D_ConfiguradorPlanoTurma and describes one section: its order,
' the kind of content and an optional table template. ComentariosPlanoTurma maps to
' D_ComentariosPlanoTurma and stores the text or table data entered for each configurator, class
' and app. On both, IsNew treats an Id of 0 as a record not yet stored.
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel
    <[Alias]("D_ConfiguradorPlanoTurma")>
    Public Class ConfiguradorPlanoTurma
        Inherits OrmBase

        Property IdTemplate As Integer
        Property Ativo As Boolean
        Property Descricao As String
        Property PrettyName As String
        Property Ordem As Integer
        Property Seccao As Seccoes
        Property Tipo As Tipos
        Property PrimeiraLinhaCabecalho As Boolean
        Property Landscape As Boolean
        ''' <summary>
        ''' Rows of string cells, stored by OrmLite as one serialized column; it starts empty rather
        ''' than Nothing, so callers can add rows at once.
        ''' </summary>
        Property DadosTabela As List(Of List(Of String)) = New List(Of List(Of String))
        Property RGPD As Boolean

        Public Function IsNew() As Boolean
            Return Id = 0
        End Function

        ''' <summary>
        ''' True for every predefined section; only Outra counts as custom, so Horario (1001) gives
        ''' True and Outra (1007) gives False.
        ''' </summary>
        Public Function IsBase() As Boolean
            Return Seccao <> Seccoes.Outra
        End Function

        ''' <summary>
        ''' Values are explicit and not in declaration order (RelacaoTurma is 1008 yet follows
        ''' 1000), so a new member needs an unused number; each Description is the Portuguese label
        ''' of the section.
        ''' </summary>
        Public Enum Seccoes
            <Description("Relação de turma, com fotografias")>
            RelacaoTurmaFoto = 1000
            <Description("Relação de turma, com disciplinas")>
            RelacaoTurma = 1008
            <Description("Horário da turma")>
            Horario = 1001
            <Description("Planificação das disciplinas")>
            Planificacao = 1002
            <Description("Critérios de avaliação das disciplinas")>
            Criterio = 1003
            <Description("Caracterização da turma (com gráficos)")>
            Caracterizacao = 1004
            <Description("Contactos dos encarregados da educação")>
            ContactosEE = 1005
            <Description("Medidas de suporte à aprendizagem e à inclusão")>
            MedidasSuporte = 1009
            <Description("Atas das reuniões de conselho de turma")>
            AtasConselhosTurmas = 1010
            <Description("Atas das reuniões com encarregados de educação")>
            AtasReunioesEncarregadosEducacao = 1011
            <Description("Alunos a usufruir de apoio")>
            AlunosEmApoio = 1012
            <Description("Mapa de faltas por motivo (turma/aluno)")>
            MapaFaltasMotivo = 1013
            <Description("Registo de comportamentos dos alunos por turma")>
            RegistoComportamentosAlunosTurma = 1014
            <Description("Relatório estatístico de final de período")>
            EB135a = 1021
            <Description("Plano anual de atividades")>
            PAA = 1006
            <Description("Outra")>
            Outra = 1007
        End Enum

        Enum Tipos
            <Description("Texto")>
            Texto = 10
            <Description("Tabela")>
            Tabela = 20
            <Description("Tabela com alunos (N.º e Nome)")>
            TabelaDeAlunos = 30
        End Enum
    End Class

    <[Alias]("D_ComentariosPlanoTurma")>
    Public Class ComentariosPlanoTurma
        Inherits OrmBase
        Property IdConfigurador As Integer
        Property IdTurma As Integer
        Property App As InovarMais.Core.Shared.AppItem
        <StringLength(4000)>
        Property Comentario As String
        Property DadosTabela As List(Of List(Of String)) = New List(Of List(Of String))
        ''' <summary>
        ''' One Resposta per enrolment, pairing an IdMatricula with its own list of cell texts.
        ''' </summary>
        Property DadosTabelaAlunos As New List(Of Resposta)

        Public Function IsNew() As Boolean
            Return Id = 0
        End Function

        Class Resposta
            Property IdMatricula As Integer
            Property Linhas As New List(Of String)
        End Class
    End Class

End Namespace
