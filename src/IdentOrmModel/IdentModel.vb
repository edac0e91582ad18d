Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel
    ''' <summary>
    ''' Categoria de acomodações disponíveis para o nível de intervenção
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("DL54_Acomodacao")>
    Public Class DL54_Acomodacao
        Inherits OrmBaseWithStatus

        <StringLength(250)>
        Public Property Descricao As String
        Public Property Oficial As Boolean
        ''' <summary>
        ''' Groups the item under a DL54_AcomodacaoCategoria record.
        ''' </summary>
        Public Property IdCategoria As Integer

        Public Property Ativa As Boolean
        ''' <summary>
        ''' Ordem para listar os itens pela mesma ordem que esta é apresentada em qualquer lista em que a tabela é apresentada
        ''' </summary>
        Public Property Ordem As Integer

        ''' <summary>
        ''' <para>0 - Registo Oficial (IN, DGE, ME)</para>
        ''' <para>Se superior a 0, indica o ano lectivo a partir do qual foi realizada a cópia automática das acomodações.</para>
        ''' <para>Caso a cópia seja manual, este campo continua a ser 0.</para>
        ''' </summary>
        Public Property AnoLetivo As Integer

        Public Property IdMedida As Integer

        ''' <summary>
        ''' Informa se a medida está disponível para docentes.
        ''' </summary>
        Public Property DisponivelDocentes As Boolean

        Public Sub New(id As Integer, idCategoria As Integer, descricao As String, oficial As Boolean, ativa As Boolean,
                       ordem As Integer, anoLetivo As Integer, idMedida As Integer, disponivelDocentes As Boolean)

            Me.Id = id
            Me.IdCategoria = idCategoria
            Me.Descricao = descricao
            Me.Oficial = oficial
            Me.Ativa = ativa
            Me.Ordem = ordem
            Me.AnoLetivo = anoLetivo
            Me.IdMedida = idMedida
            Me.DisponivelDocentes = disponivelDocentes
        End Sub

        Public Sub New(idCategoria As Integer, descricao As String, oficial As Boolean, ordem As Integer,
                       anoLetivo As Integer, idMedida As Integer, disponivelDocentes As Boolean)
            ' Shorter overload for new records: Id is 0 and Ativa is always True, so inactive
            ' records must go through the full constructor.
            Me.New(0, idCategoria, descricao, oficial, True, ordem, anoLetivo, idMedida, disponivelDocentes)
        End Sub

        Public Sub New(idCategoria As Integer, descricao As String, oficial As Boolean, ordem As Integer,
                       anoLetivo As Integer, idMedida As Integer)
            ' Same as the overload above, but DisponivelDocentes is always False, so callers that
            ' omit the flag hide the item from teachers.
            Me.New(0, idCategoria, descricao, oficial, True, ordem, anoLetivo, idMedida, False)
        End Sub

        ''' <summary>
        ''' OrmLite needs a parameterless constructor to build instances when reading rows.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class

    ''' <summary>
    ''' Categoria para agrupar as acomodações disponíveis
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("DL54_AcomodacaoCategoria")>
    Public Class DL54_AcomodacaoCategoria
        Inherits OrmBaseWithStatus

        <StringLength(250)>
        Public Property Descricao As String
        Public Property Oficial As Boolean
        Public Property Ativa As Boolean
        ''' <summary>
        ''' Ordem para listar os itens pela mesma ordem que esta é apresentada em qualquer lista em que a tabela é apresentada
        ''' </summary>
        Public Property Ordem As Integer

        ''' <summary>
        ''' <para>0 - Registo Oficial (IN, DGE, ME)</para>
        ''' <para>Se superior a 0, indica o ano lectivo a partir do qual foi realizada a cópia automática das acomodações.</para>
        ''' <para>Caso a cópia seja manual, este campo continua a ser 0.</para>
        ''' </summary>
        Public Property AnoLetivo As Integer
        Public Property IdMedida As Integer

        Public Sub New(id As Integer, descricao As String, oficial As Boolean, ativa As Boolean, ordem As Integer,
                       anoLetivo As Integer, idMedida As Integer)

            Me.Id = id
            Me.Descricao = descricao
            Me.Oficial = oficial
            Me.Ativa = ativa
            Me.Ordem = ordem
            Me.AnoLetivo = anoLetivo
            Me.IdMedida = idMedida
        End Sub

        Public Sub New(descricao As String, oficial As Boolean, ordem As Integer,
                       anoLetivo As Integer, idMedida As Integer)
            ' Id is 0 and Ativa is always True, so an inactive category needs the full
            ' constructor.
            Me.New(0, descricao, oficial, True, ordem, anoLetivo, idMedida)
        End Sub

        Public Sub New()
        End Sub
    End Class

    ''' <summary>
    ''' Relação entre aluno e acomodações disponíveis
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("DL54_AcomodacaoAluno")>
    Public Class DL54_AcomodacaoAluno
        Inherits OrmBaseWithStatus

        Public Property IdAluno As Integer
        Public Property AnoLetivo As Integer
        Public Property IdTurma As Integer
        Public Property AplicacaoOrigem As Integer
        Public Property IdMatricula As Integer
        Public Property IdDisciplina As Integer
        Public Property IdGrupo As Integer
        Public Property IdTipoDisciplina As Integer
        Public Property IdProfessor As Integer
        ''' <summary>
        ''' Points to the DL54_Acomodacao assigned to the pupil for this subject and class.
        ''' </summary>
        Public Property IdAcomodacao As Integer
        Public Property Data As DateTime

        ''' <summary>
        ''' The app parameter fills AplicacaoOrigem.
        ''' </summary>
        Public Sub New(id As Integer, idAluno As Integer, anoLetivo As Integer, idTurma As Integer, app As Integer,
                       idMatric As Integer, idDiscip As Integer, idGrupo As Integer, idTipoD As Integer, idProfessor As Integer,
                       idAcomodacao As Integer, data As DateTime, createdOn As Date?, createdBy As String)

            Me.Id = id
            Me.IdAluno = idAluno
            Me.AnoLetivo = anoLetivo
            Me.IdTurma = idTurma
            Me.AplicacaoOrigem = app
            Me.IdMatricula = idMatric
            Me.IdDisciplina = idDiscip
            Me.IdGrupo = idGrupo
            Me.IdTipoDisciplina = idTipoD
            Me.IdProfessor = idProfessor
            Me.IdAcomodacao = idAcomodacao
            Me.Data = data
            ' Audit values are taken from the caller rather than set here; Data is a separate
            ' field from CreatedOn.
            Me.CreatedOn = createdOn
            Me.CreatedBy = createdBy
        End Sub

        Public Sub New()
        End Sub

    End Class

    ''' <summary>
    ''' Fundamentação efetuada para a atribuição de uma medida de suporte à aprendizagem.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("DL54_FundamentacaoAlunoDisciplina")>
    Public Class DL54_FundamentacaoAlunoDisciplina
        Inherits OrmBaseWithStatus

        Public Property IdAluno As Integer
        Public Property AnoLetivo As Integer
        Public Property IdTurma As Integer
        Public Property AplicacaoOrigem As Integer
        Public Property IdMatricula As Integer
        Public Property IdDisciplina As Integer
        Public Property IdGrupo As Integer
        Public Property IdTipoDisciplina As Integer
        Public Property IdProfessor As Integer

        ''' <summary>
        ''' Fundamentação para atribuição da medida.
        ''' </summary>
        <StringLength(4000)>
        Public Property Fundamentacao As String

        ''' <summary>
        ''' Estratégias e/ou áreas de dificuldade que justificaram a atribuição da medida.
        ''' </summary>
        <StringLength(4000)>
        Public Property EstrategiasDificuldades As String

        ''' <summary>
        ''' Unlike DL54_AcomodacaoAluno, this constructor does not take CreatedOn or CreatedBy.
        ''' </summary>
        Public Sub New(id As Integer, idAluno As Integer, anoLetivo As Integer, idTurma As Integer, app As Integer,
                       idMatric As Integer, idDiscip As Integer, idGrupo As Integer, idTipoD As Integer, idProfessor As Integer,
                       fundamentacao As String, estrategiasDificuldades As String)

            Me.Id = id
            Me.IdAluno = idAluno
            Me.AnoLetivo = anoLetivo
            Me.IdTurma = idTurma
            Me.AplicacaoOrigem = app
            Me.IdMatricula = idMatric
            Me.IdDisciplina = idDiscip
            Me.IdGrupo = idGrupo
            Me.IdTipoDisciplina = idTipoD
            Me.IdProfessor = idProfessor
            Me.Fundamentacao = fundamentacao
            Me.EstrategiasDificuldades = estrategiasDificuldades
        End Sub

        Public Sub New()
        End Sub

    End Class

End Namespace

Namespace LorroTix.IdentOrmModel.InstrumentosAvaliacao
    ''' <summary>
    ''' Classificações qualitativas do nível de intervenção do aluno
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_AvaliacaoQualitativa")>
    Public Class AvaliacaoQualitativa
        Inherits OrmBaseWithStatus

        Public Property CodigoNivelEnsino As Integer
        ''' <summary>
        ''' Descrição / Legenda da classificação qualitativa
        ''' </summary>
        <StringLength(500)>
        Public Property Descricao As String
        ''' <summary>
        ''' Abreviatura de cada item apresentado em quadros nas análises textuais
        ''' </summary>
        <StringLength(50)>
        Public Property Valor As String
        ''' <summary>
        ''' Ordem para listar os itens pela mesma ordem que esta é apresentada em qualquer lista em que a tabela é apresentada
        ''' </summary>
        Public Property Ordem As Integer
        Public Property Positiva As Boolean
        ''' <summary>
        ''' Número da primeira pergunta (usado para análises e estatísticas)
        ''' </summary>
        Public Property Inicio As Integer?
        ''' <summary>
        ''' Número da última pergunta (usado para análises e estatísticas)
        ''' </summary>
        Public Property Fim As Integer?

        Public Property Deleted As Boolean

    End Class

    ''' <summary>
    ''' Assessment instrument available in a school year.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_InstrumentosAvaliacao")>
    Public Class Instrumento
        Inherits OrmBaseWithStatus

        ''' <summary>
        ''' Spelled AnoLectivo here but AnoLetivo in the other tables; the column takes the property
        ''' name, so queries must use this spelling.
        ''' </summary>
        Public Property AnoLectivo As Integer
        Public Property CodigoInstrumento As Integer
        <StringLength(500)>
        Public Property Nome As String
        Public Property Ativo As Boolean
        Public Property Galmelio As Boolean
        ''' <summary>
        ''' OrmLite stores complex-typed properties serialized in a single text column, so the
        ''' individual values cannot be filtered in SQL.
        ''' </summary>
        Public Property Aplicavel As List(Of Integer)

    End Class
End Namespace

Namespace LorroTix.IdentOrmModel
    ''' <summary>
    '''  Registo do certificado dos resultados académicos emitido pelo estabelecimento de ensino.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("M_RegistoCertificadoAluno")>
    Public Class RegistoCertificadoAluno
        Inherits OrmBase

        Public Property IdAluno As Integer

        ''' <summary>
        ''' Descrição genérica da informação a registar
        ''' </summary>
        <StringLength(4000)>
        Public Property Descricao As String

        ''' <summary>
        ''' Now is evaluated per instance in local time, so a new object gets its creation time in
        ''' Inicio and Fim until they are assigned.
        ''' </summary>
        Public Property Inicio As Date = Now
        Public Property Fim As Date = Now

        Public Property Deleted As Boolean
        <StringLength(500)>
        Public Property DeletedBy As String
        ''' <summary>
        ''' DeletedOn gets the creation time even when Deleted is False, so only Deleted tells
        ''' whether the record is deleted.
        ''' </summary>
        Public Property DeletedOn As Date = Now

        Public Property AnoLetivo As Integer

        ''' <summary>
        ''' Tipo de certificado (em função do despacho DL55/2018)
        ''' </summary>
        Public Property Tipo As TipoRegistoCertificado

        ''' <summary>
        ''' OrmLite stores enum values by name by default, so renaming DL55 would leave existing
        ''' rows unreadable. As the only member, it is also the default value of Tipo.
        ''' </summary>
        Public Enum TipoRegistoCertificado
            DL55
        End Enum
    End Class
End Namespace
