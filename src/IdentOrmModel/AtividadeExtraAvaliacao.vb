' Maps a dbo-schema OrmLite row keyed by IdMomento that holds text results for an IdAtividadeAluno
' and its IdAtividade.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraAvaliacao
        Inherits OrmBaseWithStatus

        Public Property IdMomento As Integer
        Public Property IdAtividadeAluno As Integer
        Public Property IdAtividade As Integer
        ''' <summary>
        ''' Sintese has no StringLength attribute, so OrmLite gives it its default string column
        ''' size, while Nota and NotaDescricao are capped.
        ''' </summary>
        Public Property Sintese As String
        <StringLength(50)> Public Property Nota As String
        <StringLength(255)> Public Property NotaDescricao As String

    End Class
End Namespace
