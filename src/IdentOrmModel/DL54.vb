' Declares OrmLite table mappings for departments, absence-justification requests and their
' absence lines, failed-login records, permanent logs, yearly configuration, audit logs and
' internship data. Each class maps to a table in the dbo schema through its Alias attribute, so
' the class name and the table name can differ. Properties marked Ignore stay in memory only and
' must be filled by the code that loads the rows. The log classes share DL54_LogBase, and their
' constructors stamp the time of creation.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations
Namespace LorroTix.IdentOrmModel


    ''' <summary>
    ''' Alias is the table name OrmLite uses, so renaming the class leaves the table mapping
    ''' unchanged.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_Departamento")>
    Public Class Departamento
        Inherits OrmBase
        <StringLength(1000)>
        Public Property Designacao As String
        Public Property IdCoordenador As Integer

        ''' <summary>
        ''' Grupos is not stored and starts as an empty list, so a freshly loaded Departamento shows
        ''' no groups until other code adds them.
        ''' </summary>
        <Ignore()>
        Public Property Grupos As New List(Of IdentOrmModel.DepartamentoGrupo)

        Public Property AnoLetivo As Integer
    End Class

    <Schema("dbo")>
    <[Alias]("M_PedidoJustificaoFaltas")>
    Public Class PedidoJustificaoFaltas
        Inherits OrmBaseWithStatus

        Public Property Estado As Integer
        Public Property Data As DateTime
        Public Property IdMatricula As Integer
        Public Property IdAluno As Integer
        Public Property IdTurma As Integer

        Public Property Aplicacao As Integer

        Public Property MotivoEE As String
        Public Property RazaoDT As String

        ''' <summary>
        ''' IdsAnexos has no Ignore attribute, so OrmLite persists it as a column, storing the list
        ''' as serialized text rather than as a separate table.
        ''' </summary>
        Public Property IdsAnexos As List(Of String)

        ''' <summary>
        ''' NomeAluno and Faltas are excluded from inserts and selects, so they come back empty from
        ''' the database even if they were set before saving.
        ''' </summary>
        <Ignore()>
        Public Property NomeAluno As String

        <Ignore()>
        Public Property Faltas As New List(Of PedidoJustificaoFaltas_Falta)

    End Class


    <Schema("dbo")>
    <[Alias]("M_PedidoJustificaoFaltas_Falta")>
    Public Class PedidoJustificaoFaltas_Falta
        Inherits OrmBaseWithStatus
        Public Property IdPedido As Integer
        Public Property IdDisciplina As Integer
        Public Property Dia As DateTime
        ''' <summary>
        ''' HoraInicio and HoraFim are plain strings, so any comparison or sorting on them is
        ''' textual rather than by time of day.
        ''' </summary>
        Public Property HoraInicio As String
        Public Property HoraFim As String
        Public Property IdMotivoPosProcessamento As Integer
        Public Property GrupoApoio As String
        Public Property IdAtividadeProf As Integer
        Public Property IdAtividadeExtra As Integer

        <Ignore()>
        Public Property Disciplina As String
    End Class

    <Schema("dbo")>
    <[Alias]("D_RegistoFalhaEntradaConsulta")>
    Public Class RegistoFalhaEntradaConsulta
        Inherits OrmBaseWithStatus
        <StringLength(500)>
        Public Property Login As String
        <StringLength(200)>
        Public Property Ip As String
    End Class

    <Schema("dbo")>
    <[Alias]("LogPermanente")>
    Public Class LogPermanente
        Inherits OrmBaseWithStatus
        <StringLength(8000)>
        Public Property LogValue As String
        <StringLength(250)>
        Public Property TipoLog As String
    End Class

    <Schema("dbo")>
    <[Alias]("DL54_Configuracoes")>
    Public Class DL54_Configuracoes
        Inherits OrmBase
        Public Property AnoLetivo As Integer
        Public Property AssinaturasCargo As String
        Public Property AssinaturasNome As String
    End Class

    ''' <summary>
    ''' DL54_LogBase has no Schema or Alias and does not inherit OrmBase. It declares its own
    ''' auto-increment primary key, so Id is left for the database to assign on insert. Each
    ''' subclass names its own table.
    ''' </summary>
    Public Class DL54_LogBase
        <PrimaryKey()>
        <AutoIncrement()>
        Public Property Id As Integer
        <StringLength(500)>
        Public Property Descricao As String
        <StringLength(250)>
        Public Property User As String
        Public Property Data As DateTime
        Public Property AnoLetivo As Integer

    End Class

    <Schema("dbo")>
    <[Alias]("DL54_ConfiguracoesLog")>
    Public Class DL54_ConfiguracoesLog
        Inherits DL54_LogBase
        Public Property Tipo As String

        ''' <summary>
        ''' Declaring a constructor with parameters removes the implicit parameterless one, and
        ''' OrmLite needs a parameterless constructor to build instances when it reads rows.
        ''' </summary>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Data is stamped with the local DateTime.Now at construction, not at insert, so a log
        ''' object built early and saved later keeps the earlier time. userAndIP is stored whole in
        ''' User.
        ''' </summary>
        Public Sub New(ByVal anoLetivo As Integer, ByVal tipo As String, ByVal descricao As String, ByVal userAndIP As String)
            MyBase.New()
            Me.AnoLetivo = anoLetivo
            Me.Descricao = descricao
            User = userAndIP
            Data = DateTime.Now
            Me.Tipo = tipo
        End Sub

    End Class

    <Schema("dbo")>
    <[Alias]("DL54_AcomodacaoAlunoLog")>
    Public Class DL54_AcomodacaoAlunoLog
        Inherits DL54_LogBase
        Public Property IdAluno As Integer
        Public Property IdTurma As Integer
        Public Property AplicacaoOrigem As Integer
        Public Property IdMatricula As Integer
        Public Property IdDisciplina As Integer
        Public Property IdGrupo As Integer
        Public Property IdTipoDisciplina As Integer
        Public Property Deleted As Boolean

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Every argument is copied as given with no validation, and Data is stamped with the local
        ''' time of construction, as in the other log classes.
        ''' </summary>
        Public Sub New(ByVal anoLetivo As Integer, ByVal app As Integer, ByVal idTurma As Integer, idAluno As Integer, idMatric As Integer, idDiscip As Integer, ByVal idGrupo As Integer, ByVal idTipoD As Integer, ByVal descricao As String, ByVal deleted As Boolean, ByVal userAndIP As String)
            MyBase.New()
            Me.Deleted = deleted

            Me.Descricao = descricao
            User = userAndIP
            Data = DateTime.Now
            Me.IdAluno = idAluno
            Me.AnoLetivo = anoLetivo
            Me.IdTurma = idTurma
            AplicacaoOrigem = app
            IdMatricula = idMatric
            IdDisciplina = idDiscip
            Me.IdGrupo = idGrupo
            IdTipoDisciplina = idTipoD
        End Sub

    End Class


    <Schema("dbo")>
    <[Alias]("DL54_ProcessoLog")>
    Public Class DL54_ProcessoLog
        Inherits DL54_LogBase

        Public Property IdProcesso As Integer
        Public Property IdSinalizacao As Integer
        Public Property IdAluno As Integer

        Public Sub New()

        End Sub
        ''' <summary>
        ''' Data takes the local DateTime.Now when the object is built, so the time logged is when
        ''' the entry was created.
        ''' </summary>
        Public Sub New(ByVal anoLetivo As Integer, ByVal idAluno As Integer, ByVal idSinalizacao As Integer, ByVal idProcesso As Integer, ByVal descricao As String, ByVal userAndIP As String)
            MyBase.New()
            Me.Descricao = descricao
            User = userAndIP
            Data = DateTime.Now
            Me.AnoLetivo = anoLetivo
            Me.IdAluno = idAluno
            Me.IdSinalizacao = idSinalizacao
            Me.IdProcesso = idProcesso
        End Sub

    End Class

    <Schema("dbo")>
    <[Alias]("DL54_Estagio")>
    Public Class DL54_Estagio
        Inherits OrmBase
        Public Property IdProcesso As Integer
        <StringLength(250)>
        Public Property Local As String
        <StringLength(4000)>
        Public Property Atividades As String
        <StringLength(4000)>
        Public Property Competencias As String
        <StringLength(250)>
        Public Property Calendarizacao As String
        <StringLength(250)>
        Public Property Responsavel As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' This constructor sets the inherited Id directly, which lets a caller build an object
        ''' that refers to an existing row, for example before comparing it with IsEqualTo.
        ''' </summary>
        Public Sub New(ByVal id As Integer, ByVal idProcesso As Integer, ByVal local As String, ByVal atividades As String, ByVal competencias As String, ByVal calendarizacao As String, ByVal responsavel As String)
            Me.Id = id
            Me.IdProcesso = idProcesso
            Me.Local = local
            Me.Atividades = atividades
            Me.Competencias = competencias
            Me.Calendarizacao = calendarizacao
            Me.Responsavel = responsavel
        End Sub

        ''' <summary>
        ''' IsEqualTo compares only the five text fields and ignores Id and IdProcesso. VB string =
        ''' treats Nothing and "" as equal, so a field that is Nothing on one side and empty on the
        ''' other still matches. A Nothing argument throws NullReferenceException.
        ''' </summary>
        Public Function IsEqualTo(x As DL54_Estagio) As Boolean
            Return Atividades = x.Atividades AndAlso
                   Calendarizacao = x.Calendarizacao AndAlso
                  Competencias = x.Competencias AndAlso
                  Local = x.Local AndAlso
                  Responsavel = x.Responsavel
        End Function

    End Class

End Namespace
