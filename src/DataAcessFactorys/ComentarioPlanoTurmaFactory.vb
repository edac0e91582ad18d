Imports LorroTix.IdentOrmModel
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Public Class ComentarioPlanoTurmaFactory
   ''' <summary>
   ''' Método responsável por carregar Comentários de Plano de Turma da turma
   ''' </summary>
   ''' <param name="idTurma"></param>
   ''' <param name="app"></param>
   ''' <returns></returns>
   Public Shared Function [Get](idTurma As Integer, app As AppItem) As List(Of ComentariosPlanoTurma)

      Using OrmDal As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

         ' ToList runs before the connection closes. No match gives an empty list.
         Return OrmDal.Select(Of ComentariosPlanoTurma)(Function(x) x.IdTurma = idTurma AndAlso x.App = app).ToList

      End Using

   End Function

   ''' <summary>
   ''' Método responsável por salvar uma lista de Comentários de Plano de Turma
   ''' </summary>
   ''' <param name="p"></param>
   ''' <returns></returns>
   Public Shared Function Save(ByVal p As List(Of ComentariosPlanoTurma)) As List(Of ComentariosPlanoTurma)
      Using OrmDal As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
         ' Each item is written separately with no transaction, so a failure midway leaves the
         ' earlier items saved.
         For Each it In p
            If it.IsNew() Then
               OrmDal.Insert(New ComentariosPlanoTurma() {it})
               ' GetLastInsertId must run on the same connection straight after the insert. The
               ' new Id is written back into the caller's object, and that same list is returned.
               it.Id = CInt(OrmDal.GetLastInsertId)
            Else
               OrmDal.Save(it)
            End If
         Next
      End Using
      Return p
   End Function

   ''' <summary>
   ''' Método responsável por excluir uma instância de Comentário de Plano de Turma
   ''' </summary>
   ''' <param name="p">Instância a ser excluida</param>
   Public Shared Sub Delete(ByVal p As ComentariosPlanoTurma)

      Using OrmDal As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
         OrmDal.Delete(New ComentariosPlanoTurma() {p})
      End Using

   End Sub

End Class
End Namespace
