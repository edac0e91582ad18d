' Maps dbo.AtendimentoDT for OrmLite. Each row records a meeting for an enrolment, student and
' class on a date, with its state, origin application, time slot and two observations of up to
' 1000 characters. It can also link to a request and a room.
Imports LorroTix.SubSonicProviders.GalmelioSubSonicProvider
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports SubSonic.Utilities
Imports SubSonic.SqlGeneration.Schema
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("AtendimentoDT")>
Public Class AtendimentoDT
    Inherits OrmBaseWithStatusAndDeletedBy

    Public Property IdMatricula As Integer

    Public Property IdAluno As Integer

    Public Property IdTurma As Integer

    ''' <summary>
    ''' EstadoReuniao and AplicacaoOrigem are plain integers with no enum, so the meaning of each
    ''' value is defined outside this class.
    ''' </summary>
    Public Property EstadoReuniao As Integer

    Public Property AplicacaoOrigem As Integer

    Public Property Data As Date

    ''' <summary>
    ''' HorarioAtendimento is text capped at 15 characters, not a time type, so any parsing or
    ''' format checking falls to callers.
    ''' </summary>
    <StringLength(15)>
    Public Property HorarioAtendimento As String

    <StringLength(1000)>
    Public Property Observacao As String

    <StringLength(1000)>
    Public Property ObservacaoDT As String

    ''' <summary>
    ''' Both ids are nullable and may be absent; a missing value is stored as NULL, not zero.
    ''' </summary>
    Public Property IdDTADataPedido As Nullable(Of Integer)

    Public Property IdSala As Nullable(Of Integer)

    Public Property DentroHorarioAtendimentoADataPedido As Boolean

End Class

End Namespace
