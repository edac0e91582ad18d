' Loads, saves and deletes consent records for an EE id and app value. Loading opens its own
' connection, while saving and deleting hand each record to IdentDataConnection in a separate
' call.
Imports LorroTix.IdentOrmModel
Imports InovarMais.Core.Shared.BusinessContracts
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports InovarMais.Avaliacoes

Namespace LorroTix.DataAcessFactorys
Public Class ConsentimentoFactory

   Public Shared Function GetByEE(idEE As Integer, app As Integer) As List(Of EEConsentimento)
      Using OrmDal As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
         ' Both idEE and app must match, and no match yields an empty list.
         Return OrmDal.Where(Of EEConsentimento)(Function(x) x.IdEE = idEE AndAlso x.AppItem = app).ToList()
      End Using
   End Function

   Public Shared Sub Save(consentimentos As List(Of EEConsentimento), user As String)
      For Each consentimento As EEConsentimento In consentimentos
         IdentDataConnection.Save(consentimento, user)
      Next
   End Sub

   Public Shared Sub Save(consentimento As EEConsentimento, user As String)
      IdentDataConnection.Save(consentimento, user)
   End Sub

   ''' <summary>
   ''' Each record is deleted by its Id alone, so its other fields play no part.
   ''' </summary>
   Public Shared Sub Delete(consentimentos As List(Of EEConsentimento))
      For Each consentimento As EEConsentimento In consentimentos
         IdentDataConnection.DeleteByIdParam(Of EEConsentimento)(consentimento.Id)
      Next
   End Sub

End Class
End Namespace
