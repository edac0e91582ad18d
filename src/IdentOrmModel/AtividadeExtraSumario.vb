' Maps a dbo-schema OrmLite row for a numbered entry tied to an IdAtividade and an IdProfessor on
' a given Data.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraSumario
        Inherits OrmBaseWithStatus

        Public Property Numero As Integer
        Public Property Data As Date
        ''' <summary>
        ''' HoraInicio and HoraFim are strings of at most 10 characters rather than Date values, so
        ''' any parsing or ordering of them is left to callers.
        ''' </summary>
        <StringLength(10)> Public Property HoraInicio As String
        <StringLength(10)> Public Property HoraFim As String
        Public Property IdAtividade As Integer
        Public Property IdProfessor As Integer
        Public Property Texto As String
    End Class
End Namespace
