' Maps rows of dbo.EFA_Matricula to an OrmLite class through the Schema and Alias attributes, with
' one property per column matched by name. The class only holds data, so reading and saving happen
' in the code that passes it to OrmLite.
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.EFAOrmModel

    <Schema("dbo")>
    <[Alias]("EFA_Matricula")>
    Public Class Matricula
        Inherits OrmBaseWithStatus

        ' PROPRIEDADES DO 'Matricula' 
        Public Property IdTurma As Int32

        Public Property IdTipologia As Int32

        Public Property CodReferencial As String

        Public Property IdAluno As Int32

        Public Property AvaliacaoDisciplinaExtra As String

        Public Property HorasLeccionadasDisciplinaExtra As Int32

        Public Property InformacoesComInteresse As String

        ''' <summary>
        ''' Non-nullable, so an unset value holds Date.MinValue and is saved as that date rather
        ''' than NULL, unlike the Date? fields.
        ''' </summary>
        Public Property DataMatricula As Date

        ''' <summary>
        ''' Date? maps to a nullable column, so Nothing here is written as NULL.
        ''' </summary>
        Public Property DataSituacao As Date?

        Public Property Fk_Situacao As Int32

        Public Property DataFinalizacaoCurso As Date?

        Public Property TemComputador As Boolean

        Public Property TemInternet As Boolean

        Public Property IdEncarregadoEduc As Int32

        Public Property AlunoComNEE As Boolean

        Public Property TipoContratoME As Int32

        ''' <summary>
        ''' Double maps to a floating-point column, so stored values can carry binary rounding.
        ''' </summary>
        Public Property CapitacaoAgregadoFamiliar As Double

        Public Property EncaminhadoOrganismoEstatal As Boolean

        Public Property EncaminhadoEncEdu As Boolean

        Public Property EncaminhamentoInicio As Date?

        Public Property EncaminhamentoValidade As Date?

        Public Property NumOrdem As Int32

        Public Property ExportarMISI As Boolean

        Public Property TrabEstudante As Boolean

        Public Property EscalaoASE As String

        Public Property PercursoAluno As String

        Public Property pkMatriculaOriginal As Int32

        Public Property pkTurmaOriginal As Int32

    End Class
End Namespace
