' Three OrmLite-mapped table classes in the dbo schema, each deriving from
' OrmBaseWithStatusAndDeletedBy. RepositorioAvaliacao holds evaluation rows keyed by NIF, school
' year and subject, carrying both MISI and Inovar values. RepositorioAvaliacaoConfig holds a
' school code with a Url and ChaveAPI. RepositorioAvaliacaoEnvio holds per-student send rows with
' a destination school and an Erro text, plus endpoint fields that are never stored.
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack
Imports System.Web
Imports ServiceStack.OrmLite
Imports InovarMais.Core

Namespace LorroTix.AlunosOrmModel

#Region "D_RepositorioAvaliacao"
    ''' <summary>
    ''' The Alias attribute binds this class to the D_RepositorioAvaliacao table, so queries and
    ''' generated schema use that name rather than the class name.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_RepositorioAvaliacao")>
    Public Class RepositorioAvaliacao : Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdAlunoImportacao As Integer

        Public Property IdAlunoAvaliacoes As Integer

        ''' <summary>
        ''' StringLength fixes the column width in generated schema and the limit checked by
        ''' data-annotation validation, here 20 characters.
        ''' </summary>
        <StringLength(20)>
        Public Property NIF As String

        Public Property AnoLetivo As Integer

        <StringLength(10)>
        Public Property MomentoAvaliacao As String
        ''' <summary>
        ''' The interim moment is an Integer while MomentoAvaliacao is text up to 10 characters.
        ''' </summary>
        Public Property MomentoAvaliacaoIntercalar As Integer

        <StringLength(50)>
        Public Property DisciplinaIDMISI As String

        <StringLength(500)>
        Public Property DisciplinaNome As String

        <StringLength(50)>
        Public Property DisciplinaParametroMISI As String

        <StringLength(50)>
        Public Property Classificacao As String

        <StringLength(50)>
        Public Property EscalaDeAvaliacao As String

        Public Property NotasPositivas As Boolean

        ''' <summary>
        ''' At 8000 characters this is the widest column in the class.
        ''' </summary>
        <StringLength(8000)>
        Public Property SinteseDisciplina As String

        ''' <summary>
        ''' The Inovar name and classification sit beside the MISI ones, so a row keeps both forms
        ''' of the same subject and grade.
        ''' </summary>
        <StringLength(500)>
        Public Property DisciplinaNomeInovar As String

        <StringLength(50)>
        Public Property ClassificacaoInovar As String

        <StringLength(250)>
        Public Property EstabelecimentoQueEnvia As String

        <StringLength(100)>
        Public Property ProvaGlobal As String

        <StringLength(100)>
        Public Property ClassificacaoFinal As String

        <StringLength(100)>
        Public Property PonderacaoAvaliacao As String

        <StringLength(100)>
        Public Property PonderacaoProvaGlobal As String

        Public Property TipoImportacao As Integer

    End Class

#End Region

#Region "D_RepositorioAvaliacaoConfig"
    <Schema("dbo")>
    <[Alias]("D_RepositorioAvaliacaoConfig")>
    Public Class RepositorioAvaliacaoConfig : Inherits OrmBaseWithStatusAndDeletedBy

        <StringLength(20)>
        Public Property CodMISI As String

        <StringLength(250)>
        Public Property Escola As String

        <StringLength(250)>
        Public Property Url As String

        ''' <summary>
        ''' ChaveAPI is persisted as an ordinary column of up to 250 characters.
        ''' </summary>
        <StringLength(250)>
        Public Property ChaveAPI As String

    End Class

#End Region

#Region "D_RepositorioAvaliacaoEnvio"
    <Schema("dbo")>
    <[Alias]("D_RepositorioAvaliacaoEnvio")>
    Public Class RepositorioAvaliacaoEnvio : Inherits OrmBaseWithStatusAndDeletedBy

        <StringLength(20)>
        Public Property NIF As String
        Public Property IdAluno As Integer
        Public Property NumeroProcesso As Integer
        Public Property NumeroOrdem As Integer

        <StringLength(250)>
        Public Property NomeAluno As String
        Public Property IdMatricula As Integer
        Public Property IdTurma As Integer

        <StringLength(250)>
        Public Property Turma As String
        Public Property AnoLetivo As Integer

        <StringLength(50)>
        Public Property MomentoAvaliacao As String
        Public Property IdMomento As Integer

        <StringLength(250)>
        Public Property DescricaoMomento As String

        <StringLength(50)>
        Public Property DisciplinaIDMISI As String

        <StringLength(500)>
        Public Property DisciplinaNome As String

        <StringLength(50)>
        Public Property DisciplinaParametroMISI As String

        <StringLength(50)>
        Public Property Classificacao As String

        <StringLength(50)>
        Public Property EscalaDeAvaliacao As String

        Public Property NotasPositivas As Boolean
        ''' <summary>
        ''' With no StringLength, this column takes the dialect's default string definition, unlike
        ''' the 8000 limit on the same property in RepositorioAvaliacao.
        ''' </summary>
        Public Property SinteseDisciplina As String

        <StringLength(250)>
        Public Property EstabelecimentoQueEnvia As String

        <StringLength(20)>
        Public Property CodMISIEscolaDestino As String

        <StringLength(250)>
        Public Property NomeEscolaDestino As String

        ''' <summary>
        ''' Ignore keeps Url, ChaveAPI and Fk_EscolaRegular out of the table, so they must be set in
        ''' memory before use and come back Nothing when rows are loaded.
        ''' </summary>
        <Ignore>
        Public Property Url As String

        <Ignore>
        Public Property ChaveAPI As String

        <Ignore>
        Public Property Fk_EscolaRegular As String

        ''' <summary>
        ''' Error text longer than 250 characters exceeds the column width.
        ''' </summary>
        <StringLength(250)>
        Public Property Erro As String

    End Class

#End Region

End Namespace
