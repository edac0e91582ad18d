' Maps schedule slot rows and three companion tables in the dbo schema for ServiceStack OrmLite.
' Each class holds only properties: Schema and Alias choose the table, each property becomes a
' column of the same name, and StringLength sets the width of text columns. Plain Integer, Boolean
' and Date properties map to columns that need a value, while Nullable(Of Integer) properties let
' a column hold NULL. Columns shared across tables come from the inherited base types, and only
' ManchaHoraria adds behaviour, a copy method.
#Region "Imports"

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

#End Region

Namespace LorroTix.IdentOrmModel

    ''' <summary>
    ''' Dates, times and day ids in this row are kept as text of up to 20 characters, not as Date
    ''' values, so any comparison or sorting on them is done as strings unless the caller parses
    ''' them first.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("H_ManchaHoraria")>
    Public Class ManchaHoraria
        Inherits OrmBaseWithStatusAndDeletedBy

        '[AnoLetivo], 
        Public Property AnoLetivo As Integer

        '[IdEscola], 
        <StringLength(20)>
        Public Property IdEscola As String
        '[GrupoRecrutamento], 
        <StringLength(20)>
        Public Property GrupoRecrutamento As String
        '[IdHorario], 
        <StringLength(255)>
        Public Property IdHorario As String
        '[Estado], 
        <StringLength(20)>
        Public Property Estado As String
        '[DocenteAtribuido], 
        Public Property DocenteAtribuido As Boolean
        '[FK_Professor], 
        Public Property FK_Professor As Integer
        '[DocenteId], 
        <StringLength(20)>
        Public Property DocenteId As String
        '[DocenteDataAtribuicao],
        <StringLength(20)>
        Public Property DocenteDataAtribuicao As String
        '[DocenteDataInicio],
        <StringLength(20)>
        Public Property DocenteDataInicio As String
        '[DocenteDataFim],
        <StringLength(20)>
        Public Property DocenteDataFim As String
        '[DocenteAtivo], 
        <StringLength(20)>
        Public Property DocenteAtivo As String
        '[DocenteTipo],
        <StringLength(20)>
        Public Property DocenteTipo As String
        '[DocenteSubIdMotivo],
        <StringLength(20)>
        Public Property DocenteSubIdMotivo As String
        '[EventoDocenteInicio], 
        <StringLength(20)>
        Public Property EventoDocenteInicio As String
        '[EventoDocenteFim], 
        <StringLength(20)>
        Public Property EventoDocenteFim As String
        '[IdDia], 
        <StringLength(20)>
        Public Property IdDia As String
        '[TipoEvento], 
        <StringLength(20)>
        Public Property TipoEvento As String
        '[HoraInicio],
        <StringLength(20)>
        Public Property HoraInicio As String
        '[HoraFim],
        <StringLength(20)>
        Public Property HoraFim As String
        '[Local], 
        <StringLength(50)>
        Public Property Local As String
        '[AppItem], 
        Public Property AppItem As Integer
        '[FK_Turma],
        Public Property FK_Turma As Integer
        '[IdTurma],
        <StringLength(50)>
        Public Property IdTurma As String
        '[FK_Disciplina],
        Public Property FK_Disciplina As Integer
        '[IdDisciplina], 
        <StringLength(50)>
        Public Property IdDisciplina As String
        '[IdRegime],
        <StringLength(20)>
        Public Property IdRegime As String
        '[HoraExtraDataAprovacao], 
        <StringLength(20)>
        Public Property HoraExtraDataAprovacao As String
        '[HoraExtraIdAprovador], 
        <StringLength(20)>
        Public Property HoraExtraIdAprovador As String
        '[HoraExtraNomeAprovador],
        <StringLength(255)>
        Public Property HoraExtraNomeAprovador As String
        '[HoraExtraHorarioInicial],
        <StringLength(20)>
        Public Property HoraExtraHorarioInicial As String
        '[HoraExtraPrimeiraHora]
        <StringLength(20)>
        Public Property HoraExtraPrimeiraHora As String
        '[IdExportacao],
        Public Property IdExportacao As Nullable(Of Integer)
        '[GrupoNecessidade]
        <StringLength(20)>
        Public Property GrupoNecessidade As String
        '[Turno]
        Public Property Turno As Integer
        ''' <summary>
        ''' These foreign keys are nullable, unlike FK_Professor, FK_Turma and FK_Disciplina, so a
        ''' slot can be saved without a non-teaching activity, option group or titular teacher; the
        ''' non-nullable keys fall back to 0 when not set.
        ''' </summary>
        Public Property FK_ProfessorActividadeNaoLectiva As Nullable(Of Integer)
        Public Property FK_GrupoOpcaoDisciplinar As Nullable(Of Integer)
        <StringLength(20)>
        Public Property Periodicidade As String
        ''' <summary>
        ''' Ocorrencias is the widest text column in the row, 600 characters, so a longer value does
        ''' not fit the column.
        ''' </summary>
        <StringLength(600)>
        Public Property Ocorrencias As String
        Public Property FK_ProfessorTitular As Nullable(Of Integer)
        ''' <summary>
        ''' MemberwiseClone makes a shallow copy of every field, including those declared in the
        ''' base types. Every property declared here is a value type or a String, and strings are
        ''' immutable, so assigning a property on the copy leaves the original unchanged.
        ''' </summary>
        Public Function Clone() As ManchaHoraria
            Return DirectCast(MemberwiseClone(), ManchaHoraria)
        End Function

    End Class

    ''' <summary>
    ''' Repeats the identifying columns of ManchaHoraria, but with AppItem and the foreign keys
    ''' nullable, so a row can be written even when those ids are missing; Operacao and Mensagem
    ''' hold up to 30 and 1000 characters of text.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("H_ManchaHoraria_Log")>
    Public Class ManchaHorariaLog
        Inherits OrmBaseWithStatus

        <StringLength(255)>
        Public Property IdHorario As String
        Public Property AnoLetivo As Integer
        <StringLength(20)>
        Public Property IdEscola As String
        <StringLength(20)>
        Public Property GrupoRecrutamento As String
        Public Property AppItem As Nullable(Of Integer)
        Public Property FK_Turma As Nullable(Of Integer)
        Public Property FK_Disciplina As Nullable(Of Integer)
        Public Property FK_Professor As Nullable(Of Integer)
        Public Property FK_ProfessorActividadeNaoLectiva As Nullable(Of Integer)
        <StringLength(30)>
        Public Property Operacao As String
        <StringLength(1000)>
        Public Property Mensagem As String

    End Class

    ''' <summary>
    ''' One row holds the counts for a school year at one DataGeracao, split into totals, changed,
    ''' new and deleted.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("H_ManchaHoraria_Estado")>
    Public Class ManchaHorariaEstado
        Inherits OrmBaseWithStatus

        Public Property AnoLetivo As Integer
        Public Property DataGeracao As Date
        Public Property TotalHorarios As Integer
        Public Property TotalAlterados As Integer
        Public Property TotalNovos As Integer
        Public Property TotalApagados As Integer

    End Class

    ''' <summary>
    ''' Pairs a schedule id and a week with an export id and an accepted flag.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("H_ManchaHoraria_Envio")>
    Public Class ManchaHorariaEnvio
        Inherits OrmBaseWithStatus

        '[AnoLetivo],
        Public Property AnoLetivo As Integer
        '[IdHorario],
        <StringLength(255)>
        Public Property IdHorario As String
        '[Semana],
        Public Property Semana As Date
        ''' <summary>
        ''' Here IdExportacao is required, while the same column on ManchaHoraria is nullable.
        ''' </summary>
        Public Property IdExportacao As Integer
        Public Property Aceite As Boolean

    End Class

End Namespace
