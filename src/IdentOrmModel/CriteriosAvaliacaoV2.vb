Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports ServiceStack
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    ''' <summary>
    ''' [D_CriteriosAvalV2Avaliacao]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_CriteriosAvalV2Avaliacao")>
    Public Class CriteriosAvalV2Avaliacao
        Inherits OrmBaseWithStatus
        ''' <summary>
        ''' [Data]
        ''' </summary>
        Public Property Data As DateTime
        ''' <summary>
        ''' [IdTipoAvaliacao]
        ''' </summary>
        Public Property IdTipoAvaliacao As Int32
        ''' <summary>
        ''' [IdTurma]
        ''' </summary>
        Public Property IdTurma As Int32
        ''' <summary>
        ''' [IdDisciplina]
        ''' </summary>
        Public Property IdDisciplina As Int32
        ''' <summary>
        ''' [IdGrupo]
        ''' </summary>
        Public Property IdGrupo As Int32
        ''' <summary>
        ''' [IdTipo]
        ''' </summary>
        Public Property IdTipo As Int32
        ''' <summary>
        ''' [IdProfessor]
        ''' </summary>
        Public Property IdProfessor As Int32
        ''' <summary>
        ''' [IdModulo]
        ''' </summary>
        Public Property IdModulo As Int32
        ''' <summary>
        ''' [IdCriteriosAvalV2]
        ''' </summary>
        Public Property IdCriteriosAvalV2 As Int32
        ''' <summary>
        ''' [AppItem]
        ''' </summary>
        Public Property AppItem As Int32
        ''' <summary>
        ''' [IdAluno]
        ''' </summary>
        Public Property IdAluno As Int32
        ''' <summary>
        ''' [Nota]
        ''' </summary>
        Public Property Nota As String
        ''' <summary>
        ''' [NotaBase100]
        ''' </summary>
        Public Property NotaBase100 As Double
        ''' <summary>
        ''' [IdInstrumento]
        ''' </summary>
        Public Property IdInstrumento As Int32
        ''' <summary>
        ''' [Observacoes]
        ''' </summary>
        Public Property Observacoes As String
        ''' <summary>
        ''' [Publicar]
        ''' </summary>
        Public Property Publicar As Boolean

    End Class

    ''' <summary>
    ''' [D_CriteriosAvalV2Instrumentos]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_CriteriosAvalV2Instrumentos")>
    Public Class CriteriosAvalV2Instrumentos
        Inherits OrmBase

        ''' <summary>
        ''' [IdProfessor]
        ''' </summary>
        Public Property IdProfessor As Int32

        ''' <summary>
        ''' [Instrumento]
        ''' </summary>
        Public Property Instrumento As String

        ''' <summary>
        ''' [Ativo]
        ''' </summary>
        Public Property Ativo As Boolean

    End Class


    ''' <summary>
    ''' D_SubDominios
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_SubDominios")>
    Public Class SubDominios
        Inherits OrmBase

        ''' <summary>
        ''' [Ordem]
        ''' </summary>
        Public Property Ordem As Int32

        ''' <summary>
        ''' [Abreviatura]
        ''' </summary>
        Public Property Abreviatura As String

        ''' <summary>
        ''' [Designacao]
        ''' </summary>
        Public Property Designacao As String
    End Class

End Namespace
