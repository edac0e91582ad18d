' Maps a dbo-schema OrmLite row that links an IdAtividade to an IdAluno, with enrolment dates,
' state flags and optional references.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraAluno
        Inherits OrmBaseWithStatus


        Public Property IdAtividade As Integer
        ''' <summary>
        ''' Integer? maps to a nullable column, so a row can exist with no IdPercurso; IdHorario and
        ''' the Date? properties behave the same way.
        ''' </summary>
        Public Property IdPercurso As Integer?
        Public Property IdAluno As Integer
        Public Property DataInscricao As Date

        Public Property InscricaoManual As Boolean
        Public Property DataInicio As Date?
        Public Property DataFim As Date?
        ''' <summary>
        ''' Cancelada and ListaEspera are separate Booleans, and the class itself does not stop both
        ''' from being True at once.
        ''' </summary>
        Public Property Cancelada As Boolean
        Public Property ListaEspera As Boolean
        Public Property IdHorario As Integer?
        <StringLength(2000)> Public Property Observacoes As String
        ''' <summary>
        ''' MatriculaBy is capped at 250 characters, and its paired MatriculaOn may be NULL.
        ''' </summary>
        <StringLength(250)> Public Property MatriculaBy As String
        Public Property MatriculaOn As Date?

    End Class
End Namespace
