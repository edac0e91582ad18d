' OrmLite row that stores a dados string for each combination of anoLetivo, numeroProcesso,
' periodo, appItem and idTurma; with no Alias attribute, its table is named after the class.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports LorroTix

Namespace LorroTix.ImagensOrmModel

    Public Class EvolucaoAlunoConsulta
        Inherits OrmBase

        Public Property anoLetivo As Integer
        Public Property numeroProcesso As Integer
        Public Property periodo As Integer
        Public Property appItem As Integer
        Public Property idTurma As Integer
        Public Property dados As String

        Sub New()
        End Sub

    End Class

End Namespace
