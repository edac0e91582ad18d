' Holds a success flag plus a message describing an outcome.
Namespace LorroTix.Models
Public Class Result
    Public Property Ok As Boolean
    Public Property Mensagem As String
End Class

End Namespace
