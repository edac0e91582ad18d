' Maps EFA tables in the dbo schema to classes that the EFADataConnection helpers read and write.
' The Schema and Alias attributes set each table name, and the property names serve as the column
' names. Every class inherits OrmBaseWithStatus, which supplies the Id that SaveAllWithTransaction
' checks. The Id-prefixed integers are plain columns with no reference attributes, so the ORM does
' not enforce any link between these tables.
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.EFAOrmModel
''' <summary>
''' Stored in EFA_Sumario. Both the class and one of its properties are named Sumario.
''' </summary>
<ServiceStack.OrmLite.Schema("dbo")> _
<ServiceStack.DataAnnotations.Alias("EFA_Sumario")> _
Public Class Sumario
    Inherits OrmBaseWithStatus
    Public Property IdModulo As Integer
    Public Property IdTurma As Integer
    Public Property IdDisciplina As Integer
    Public Property IdProfessor As Integer
    Public Property Data As Date
    Public Property Inicio As Date
    Public Property Fim As Date
    Public Property Sumario As String
    ''' <summary>
    ''' This is the only length limit declared on any property in these classes; the other strings
    ''' have none here.
    ''' </summary>
    <StringLength(500)>
    Public Property Professor As String
    Public Property AulaComParteAssincrona As Integer
End Class

<ServiceStack.OrmLite.Schema("dbo")> _
<ServiceStack.DataAnnotations.Alias("EFA_SumarioAusencia")> _
Public Class SumarioAusencia
    Inherits OrmBaseWithStatus
    ''' <summary>
    ''' The explicit parameterless constructor meets the New constraint that
    ''' EFADataConnection.Insert and Save place on T.
    ''' </summary>
    Public Sub New
    End Sub
    Public Property IdAluno As Integer
    Public Property IdSumario As Integer
    Public Property IdModulo As Integer
    ''' <summary>
    ''' Kept as text, so any arithmetic on absence hours must first parse this value.
    ''' </summary>
    Public Property HorasAusencia As String
    Public Property Justificada As Boolean
    Public Property Recuperada As Boolean
End Class

<ServiceStack.OrmLite.Schema("dbo")> _
<ServiceStack.DataAnnotations.Alias("EFA_Turma")> _
Public Class Turma
    Inherits OrmBaseWithStatus
    Public Property Designacao As String
    Public Property Inicio As Date
    Public Property Fim As Date
    Public Property IdDocenteMediador As Integer
    Public Property ExportarMISI As Boolean
    Public Property Agrupar As Boolean
    Public Property IdTurmaMISI As Integer
    Public Property ValidarHorasSumario As Boolean
    Public Property IdEscola As Integer
    Public Property Financiada As Boolean
    Public Property DisponivelConsulta As Boolean
    Public Property FCT As Boolean
    Public Property Termo As Boolean
    Public Property CodReferencial As String
    Public Property NivelReferencial As Integer
    Public Property NomeReferencial As String
    Public Property LE As String
    Public Property IdTipologia As Integer
    Public Property IdCursoProprio As Integer
    ''' <summary>
    ''' pkTurmaOriginal also appears on TurmaModulo and TurmaModuloProfessor, each time as an
    ''' ordinary integer column.
    ''' </summary>
    Public Property pkTurmaOriginal As Integer
    Public Property DadosExtra As String
End Class

<ServiceStack.OrmLite.Schema("dbo")> _
<ServiceStack.DataAnnotations.Alias("EFA_TurmaModulo")> _
Public Class TurmaModulo
    Inherits OrmBaseWithStatus
    Public Property IdTurma As Integer
    Public Property IdModuloUFCD As Integer
    Public Property IdModuloEscolar As Integer
    Public Property IdModuloProprio As Integer
    Public Property pkTurmaOriginal As Integer
    Public Property pkTurmaModuloUFCDOriginal As Integer
    Public Property pkTurmaModuloOriginal As Integer
End Class

''' <summary>
''' These attributes omit the line-continuation underscores used elsewhere; Visual Basic continues
''' the line implicitly, so the mapping works the same.
''' </summary>
<ServiceStack.OrmLite.Schema("dbo")>
<ServiceStack.DataAnnotations.Alias("EFA_TurmaModuloProfessor")>
Public Class TurmaModuloProfessor
    Inherits OrmBaseWithStatus
    Public Property IdTurmaModulo As Integer
    Public Property IdProfessor As Integer
    Public Property Inicio As Date
    Public Property Fim As Date
    Public Property Ativo As Boolean
    Public Property pkTurmaOriginal As Integer
    Public Property pkTurmaModuloUFCDOriginal As Integer
    Public Property pkTurmaModuloOriginal As Integer
End Class

End Namespace
