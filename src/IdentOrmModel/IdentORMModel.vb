Imports InovarMais.Avaliacoes.Entities.SettingsType
Imports ServiceStack.OrmLite
Imports Newtonsoft.Json
Imports System.ComponentModel.DataAnnotations
Imports LorroTix.IdentOrmModel

Namespace LorroTix.IdentOrmModel

    ''' <summary>
    ''' The Horas Extra Importadas
    ''' </summary>
    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("HorasExtraImportadas")>
    Public Class HoraExtraImportada
        Inherits OrmBaseWithStatusAndDeletedBy
        ''' <summary>
        ''' The Id do professor
        ''' </summary>
        Public Property IdProfessor As Integer
        ''' <summary>
        ''' The tip_id
        ''' </summary>
        <StringLength(50)>
        Public Property Nif As String
        ''' <summary>
        ''' The data da hora extra
        ''' </summary>
        Public Property Data As Date
        ''' <summary>
        ''' The letiva
        ''' </summary>
        Public Property Letiva As Boolean
        ''' <summary>
        ''' The noturna
        ''' </summary>
        Public Property Noturna As Boolean
        ''' <summary>
        ''' The indicador de primeira hora semana
        ''' </summary>
        Public Property PrimeiraHoraSemana As Boolean
        ''' <summary>
        ''' The importado do ultimo ficheiro
        ''' </summary>
        Public Property Importado As Boolean
        ''' <summary>
        ''' The atribuido horarios
        ''' </summary>
        Public Property AtribuidaHorario As Boolean
        ''' <summary>
        ''' The venceu
        ''' </summary>
        Public Property Paga As Boolean
        ''' <summary>
        ''' The ano processamento obrigatório preencher o mesmo ano que estava no XLS
        ''' </summary>
        Public Property AnoProcessamento As Integer
        ''' <summary>
        ''' The mês processamento obrigatório preencher o mesmo ano que estava no XLS
        ''' </summary>
        Public Property MesProcessamento As Integer
        ''' <summary>
        ''' The estado obrigatório preencher o mesmo ano que estava no XLS
        ''' </summary>
        Public Property Estado As Integer
        ''' <summary>
        ''' The valor a cabimentar
        ''' </summary>
        Public Property ValorCabimentar As Double
        ''' <summary>
        ''' Nullable, so rows not tied to a class or subject store NULL. NumeroTurno and
        ''' FkTipoDisciplina below are not nullable and hold 0 when unset.
        ''' </summary>
        Public Property IdTurma As Integer?
        Public Property IdDisciplina As Integer?
        Public Property Categoria As String
        Public Property NumeroTurno As Integer
        Public Property FkTipoDisciplina As Integer
        Public Property GrupoApoio As String

        Public Property IdAtividadeNaoLectiva As Integer?
        Public Property IdProfessorAtividadeNaoLectiva As Integer?
        Public Property IdHoraAgse As Long?
        Public Property AppItem As Integer
        Public Property IdGrupoOpcaoDisciplinar As Integer?
        <StringLength(250)>
        Public Property NomeAprovador As String
        ''' <summary>
        ''' Same 50-character limit as Nif.
        ''' </summary>
        <StringLength(50)>
        Public Property NifAprovador As String
    End Class


    ''' <summary>
    ''' The Alias fixes the table name, so the class can be renamed without touching the table.
    ''' </summary>
    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("M_RegistoCidadaniaDesenvolvimento")>
    Public Class RegistoCidadaniaDesenvolvimento
        Inherits OrmBase

        Public Property IdAluno As Integer

        <StringLength(4000)>
        Public Property Descricao As String

        <StringLength(4000)>
        Public Property Dominio As String

        ''' <summary>
        ''' Declared here because this class inherits OrmBase rather than
        ''' OrmBaseWithStatusAndDeletedBy.
        ''' </summary>
        Public Property Deleted As Boolean

        <StringLength(500)>
        Public Property DeletedBy As String
        ''' <summary>
        ''' Set when the object is built, not when Deleted becomes true, so a row that was never
        ''' deleted still carries a date. Test Deleted, not DeletedOn.
        ''' </summary>
        Public Property DeletedOn As Date = Now
        Public Property AnoLetivo As Integer

    End Class

    ''' <summary>
    ''' With no Alias, OrmLite names the table after the class, so renaming this class points it at
    ''' a different table.
    ''' </summary>
    <Schema("dbo")>
    Public Class RelatorioEstatisticoTurma
        Inherits OrmBaseWithStatus

        Public Property AnoLetivo As Integer
        Public Property IdTurma As Integer
        Public Property App As Integer
        Public Property IdMomento As Integer

        Public Property Data As Date

        ''' <summary>
        ''' StringLength sets the column size OrmLite creates. Dados has none, so it gets OrmLite's
        ''' default string length.
        ''' </summary>
        <StringLength(250)>
        Public Property Title As String

        Public Property Dados As String


    End Class

    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("R_RequestAccessToken")>
    Public Class RequestAccessToken
        Inherits OrmBase

        Public Property Ativo As Boolean

        <StringLength(1000)>
        Public Property Email As String

        <StringLength(1000)>
        Public Property Token As String

        Public Property ResetPassword As Boolean
    End Class

    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("ReceivedStudent")>
    Public Class ReceivedStudent
        Inherits OrmBaseWithStatusAndDeletedBy

        ''' <summary>
        ''' The processo do aluno
        ''' </summary>
        Public Property Processo As Integer

        ''' <summary>
        ''' The Nif do aluno
        ''' </summary>
        <StringLength(50)>
        Public Property NIF As String

        ''' <summary>
        ''' The nome do aluno
        ''' </summary>
        <StringLength(500)>
        Public Property Nome As String

        ''' <summary>
        ''' The data de transferência
        ''' </summary>
        Public Property DataTransferencia As Date

        ''' <summary>
        ''' The código da escola de origem
        ''' </summary>
        <StringLength(50)>
        Public Property CodEscolaOrigem As String

        ''' <summary>
        ''' The nome da escola de origem
        ''' </summary>
        <StringLength(500)>
        Public Property NomeEscolaOrigem As String

        ''' <summary>
        ''' Ficha das informações do aluno
        ''' </summary>
        Public Property Identificacao As String

        ''' <summary>
        ''' Ficha  pedagógica 
        ''' </summary>
        Public Property Percurso As String

        ''' <summary>
        ''' Ficha de Habilitações e Saúde
        ''' </summary>
        Public Property Habilitacoes As String

        ''' <summary>
        ''' The Matricula do aluno
        ''' </summary>
        Public Property Matricula As String

        ''' <summary>
        ''' Aceite pela escola
        ''' </summary>
        Public Property Aceite As Boolean

        ''' <summary>
        ''' Rejeitado pela escola
        ''' </summary>
        Public Property Rejeitado As Boolean
    End Class

    ''' <summary>
    ''' The class SendedStudent
    ''' </summary>
    ''' <remarks>
    ''' State
    ''' 0 - Iniciado
    ''' 1 - Aceite
    ''' 2 - Rejeitado
    ''' </remarks>
    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("SendedStudent")>
    Public Class SendedStudent
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdAluno As Integer
        Public Property Nome As String
        ''' <summary>
        ''' Processo is text here but an Integer in ReceivedStudent, so copying it between the two
        ''' needs a conversion that fails on non-numeric values.
        ''' </summary>
        Public Property Processo As String
        Public Property URL As String
        Public Property NIF As String
        Public Property DataTransferencia As Date
        ''' <summary>
        ''' Capped at 50 like CodEscolaOrigem in ReceivedStudent. The other strings here have no
        ''' StringLength and take OrmLite's default length.
        ''' </summary>
        <StringLength(50)>
        Public Property CodEscola As String
        Public Property Escola As String
        Public Property Matricula As String
        Public Property Percurso As String
        Public Property Habilitacoes As String
        ''' <summary>
        ''' The brackets are needed because Error is a Visual Basic keyword; the property is still
        ''' named Error.
        ''' </summary>
        Public Property [Error] As String
    End Class

End Namespace
