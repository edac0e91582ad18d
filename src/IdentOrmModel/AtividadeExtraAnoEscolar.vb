' Maps a dbo-schema OrmLite row that pairs an IdAtividade with an IdAno and holds no other
' properties of its own.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraAnoEscolar
        Inherits OrmBaseWithStatus

        Public Property IdAtividade As Integer
        Public Property IdAno As Integer

    End Class
End Namespace
