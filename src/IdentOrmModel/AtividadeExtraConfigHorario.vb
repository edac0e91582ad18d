' Maps a dbo-schema OrmLite row that ties an IdAtividade and a DiaSemana to a time window with its
' own enrolment limits.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraConfigHorario
        Inherits OrmBaseWithStatus


        Public Property IdAtividade As Integer
        Public Property DiaSemana As Integer

        ''' <summary>
        ''' Both ends are nullable Date values, so either may be absent, and nothing here requires
        ''' HoraFim to come after HoraInicio.
        ''' </summary>
        Public Property HoraInicio As Date?
        Public Property HoraFim As Date?

        Public Property MinInscricoes As Integer
        Public Property MaxInscricoes As Integer

    End Class
End Namespace
