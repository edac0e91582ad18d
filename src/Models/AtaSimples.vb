' Holds one record's id, date, closed flag, two related ids and a list of attachment ids, which
' starts empty rather than Nothing.
Imports System.Collections.Generic

Namespace LorroTix.Models
Public Class AtaSimples
    Public Property Id As Integer
    Public Property Data As DateTime
    Public Property Encerrada As Boolean
    Public Property IdEstruturaAta As Integer
    Public Property IdUtilizadorPresidente As Integer
    Public Property IdsAnexos As List(Of Integer) = New List(Of Integer)
End Class
End Namespace
