Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Public Class ConfigPlanoTurmaFactory
   ''' <summary>
   ''' Determina se um questionário tem perguntas que referenciam RGPD
   ''' </summary>
   ''' <param name="idTemplate"></param>
   ''' <returns></returns>
   Public Shared Function QuestionarioComPerguntasComRGPD(idTemplate As Integer) As Boolean
      Dim configs As List(Of ConfiguradorPlanoTurma) = [Get](idTemplate)

      ' True only when at least one configuration is both RGPD and active. A template with no
      ' configurations gives False.
      Return configs.Any(Function(x) x.RGPD AndAlso x.Ativo)

   End Function

   ''' <summary>
   ''' Método responsável por carregar Configuração de Plano de Turmas do Template
   ''' </summary>
   ''' <param name="idTemplate"></param>
   Public Shared Function [Get](idTemplate As Integer) As List(Of ConfiguradorPlanoTurma)

      Using OrmDal As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

         ' ToList runs before the connection closes. An unknown template gives an empty list.
         Return OrmDal.Select(Of ConfiguradorPlanoTurma)(Function(x) x.IdTemplate = idTemplate).ToList()

      End Using

   End Function

   ''' <summary>
   ''' Método responsável por salvar uma lista de Configuração Plano de Turma
   ''' </summary>
   ''' <param name="p">Lista de itens que são novas e também instâncias a serem alteradas</param>
   Public Shared Function Save(ByVal p As List(Of ConfiguradorPlanoTurma)) As List(Of ConfiguradorPlanoTurma)
      Using OrmDal As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
         ' There is no transaction, so a failure leaves the items before it saved.
         For Each it In p
            If it.IsNew() Then
               OrmDal.Insert(New ConfiguradorPlanoTurma() {it})
               ' The Id is read on the same connection right after the insert so it belongs to
               ' this row. CInt throws OverflowException beyond the Integer range.
               it.Id = CInt(OrmDal.GetLastInsertId)
            Else
               OrmDal.Save(it)
            End If
         Next
      End Using
      Return p
   End Function

   ''' <summary>
   ''' Método responsável por excluir uma instância de Configuração Plano de Turma
   ''' </summary>
   ''' <param name="p">Instância a ser excluida</param>
   Public Shared Sub Delete(ByVal p As ConfiguradorPlanoTurma)

      Using OrmDal As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
         OrmDal.Delete(New ConfiguradorPlanoTurma() {p})
      End Using

   End Sub
End Class
End Namespace
