' Maps a dbo-schema OrmLite row linking an IdProfessor and an IdAtividade to an AnoLetivo, a
' required time span and an optional room.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraHorario
        Inherits OrmBaseWithStatus


        Public Property IdProfessor As Integer
        Public Property IdAtividade As Integer
        ''' <summary>
        ''' IdSala is the only nullable reference in this class, so a row may have no IdSala.
        ''' </summary>
        Public Property IdSala As Integer?
        Public Property AnoLetivo As Integer
        Public Property Inicio As Date
        Public Property Fim As Date

    End Class
End Namespace
