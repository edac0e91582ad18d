' OrmLite row derived from OrmBase that holds an EmailEE, IdAluno, FkMatricula, a JsonData string,
' a Tipo code and a Data date; its table is named after the class.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports LorroTix

Namespace LorroTix.ImagensOrmModel

    Public Class PedidosConsulta
        Inherits OrmBase

        <StringLength(250)>  Public Property EmailEE As String
        Public Property IdAluno As Integer
        Public Property FkMatricula As Integer
        Public Property JsonData As String
        Public Property Tipo As Integer
        Public Property Data As Date

        Sub New()
        End Sub

    End Class

End Namespace
