' Queries and maintains qualitative assessment records in the Ident database, either for one
' teaching level or for all of them. Saving goes through IdentDataConnection.Save with the acting
' user, and deletion is by id.
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys.InstrumentosAvaliacao
Public Class AvaliacaoQualitativaFactory

  Public Shared Function GetAvaliacoesDoNivel(CodigoNivelEnsino As Int32) As List(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa)
    Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
      Return db.Where(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa)(
      Function(x) x.CodigoNivelEnsino = CodigoNivelEnsino).ToList
    End Using
  End Function

  Public Shared Function GetAllAvaliacoes() As List(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa)
    Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
      Return db.Select(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa).ToList
    End Using
  End Function

  ''' <summary>
  ''' Records whose CodigoNivelEnsino is 0 are skipped rather than saved, yet the returned list
  ''' still holds every input record, saved or not.
  ''' </summary>
  Public Function Save(avaliacoes As IEnumerable(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa), user As String) As List(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa)
    Dim listaCreat As List(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa) = avaliacoes.ToList
    For Each aval In listaCreat
      If aval.CodigoNivelEnsino = 0 Then
      Else
        IdentDataConnection.Save(aval, user)
      End If
    Next
    Return listaCreat
  End Function

  Public Function DeleteById(Id As Int32) As Int32
    ' An id of 0 returns 0 without opening a connection. Otherwise the result is the number of
    ' rows OrmLite reports as deleted.
    If Id = 0 Then
      Return 0
    Else
      Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
        Return db.Delete(Of IdentOrmModel.InstrumentosAvaliacao.AvaliacaoQualitativa)(Function(x) x.Id = Id)
      End Using
    End If
  End Function

End Class

End Namespace
