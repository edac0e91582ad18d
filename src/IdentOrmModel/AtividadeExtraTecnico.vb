' Maps a dbo-schema OrmLite row that pairs an IdAtividade with an IdProfessor and holds no other
' properties of its own.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraTecnico
        Inherits OrmBaseWithStatus

        Public Property IdAtividade As Integer
        Public Property IdProfessor As Integer

    End Class
End Namespace
