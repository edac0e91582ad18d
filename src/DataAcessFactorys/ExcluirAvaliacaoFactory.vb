Imports LorroTix.Utils

Namespace LorroTix.DataAcessFactorys
Public Class ExcluirAvaliacaoFactory

  Public Shared Sub SaveConfig(lista As List(Of AlunosOrmModel.ExcluirAvaliacao), user As String, ip As String)
    ' An empty list returns before any connection is opened.
    If Not lista.Any Then
      Return
    End If
    ' Combines the caller's name and IP into the user value that SaveAll receives along with the
    ' list.
    Dim userSub = UtilService.BuildBySubSonic(user, ip, 250)
    ' Using disposes the connection even if SaveAll throws.
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      db.SaveAll(lista, userSub)
    End Using
  End Sub

End Class

End Namespace
