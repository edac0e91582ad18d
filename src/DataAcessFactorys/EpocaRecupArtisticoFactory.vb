' Reads and writes three linked kinds of recovery-period records through OrmLite: periods filtered
' by school year, exams filtered by period id, and enrolments filtered by exam id. Each method
' opens its own connection from AlunosDataConnection.DBFactory and disposes it before returning,
' so no state is shared between calls. The Save overloads insert new rows and copy the generated
' key back onto the object. InscreveAlunoProva links an enrolment to an exam, works out its date
' and time slot from the exam and any existing enrolments, and then persists it through the
' matching Save.
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Public Class EpocaRecupArtisticoFactory

  Public Shared Function GetInscricoes(idProva As Int32) As List(Of AlunosOrmModel.EpocaRecupInscricaoArtistico)
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      Return db.Select(Of AlunosOrmModel.EpocaRecupInscricaoArtistico)(Function(x) x.IdEpocaRecupProvaArtistico = idProva)
    End Using
  End Function

  Public Shared Function GetEpocas(anoLetivo As Int32) As List(Of AlunosOrmModel.EpocaRecupArtistico)
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      Return db.Select(Of AlunosOrmModel.EpocaRecupArtistico)(Function(x) x.AnoLetivo = anoLetivo)
    End Using
  End Function

  Public Shared Function GetProvas(idEpoca As Int32) As List(Of AlunosOrmModel.EpocaRecupProvaArtistico)
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      Return db.Select(Of AlunosOrmModel.EpocaRecupProvaArtistico)(Function(x) x.IdEpocaRecupArtistico = idEpoca)
    End Using
  End Function

  Public Shared Function Save(e As AlunosOrmModel.EpocaRecupArtistico) As AlunosOrmModel.EpocaRecupArtistico
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      ' IsNew chooses between insert and update. After an insert the object is given the id the
      ' database generated, so callers can keep using the returned instance as a saved row.
      If e.IsNew Then
        db.Insert(Of AlunosOrmModel.EpocaRecupArtistico)(e)
        e.Id = db.GetLastInsertId
      Else
        db.Save(e)
      End If
    End Using
    Return e
  End Function

  Public Shared Function Save(e As AlunosOrmModel.EpocaRecupInscricaoArtistico) As AlunosOrmModel.EpocaRecupInscricaoArtistico
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      If e.IsNew Then
        db.Insert(Of AlunosOrmModel.EpocaRecupInscricaoArtistico)(e)
        e.Id = db.GetLastInsertId
      Else
        db.Save(e)
      End If
    End Using
    Return e
  End Function

  Public Shared Function Save(e As AlunosOrmModel.EpocaRecupProvaArtistico) As AlunosOrmModel.EpocaRecupProvaArtistico
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      If e.IsNew Then
        db.Insert(Of AlunosOrmModel.EpocaRecupProvaArtistico)(e)
        e.Id = db.GetLastInsertId
      Else
        db.Save(e)
      End If
    End Using
    Return e
  End Function

  Public Shared Sub Delete(e As AlunosOrmModel.EpocaRecupArtistico)
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      db.Delete(e)
    End Using
  End Sub

  Public Shared Sub Delete(e As AlunosOrmModel.EpocaRecupProvaArtistico)
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      db.Delete(e)
    End Using
  End Sub

  Public Shared Sub Delete(e As AlunosOrmModel.EpocaRecupInscricaoArtistico)
    Using db = AlunosDataConnection.DBFactory.OpenDbConnection
      db.Delete(e)
    End Using
  End Sub

  Public Shared Function InscreveAlunoProva(inscricao As AlunosOrmModel.EpocaRecupInscricaoArtistico, prova As AlunosOrmModel.EpocaRecupProvaArtistico) As AlunosOrmModel.EpocaRecupInscricaoArtistico

    inscricao.IdEpocaRecupProvaArtistico = prova.Id

    If prova.Individual Then
      ' Individual exams are scheduled one after another, so the new slot goes after the latest
      ' existing enrolment on the latest enrolment date.
      Dim inscricoes = GetInscricoes(prova.Id)
      If inscricoes.Any Then
        inscricao.Data = inscricoes.Max(Function(x) (x.Data))
        Dim ultimaInscricao = inscricoes.FindAll(Function(x) x.Data = inscricao.Data)
        ' For example, if the latest slot on that date starts at 10:00, TempoProva is 00:30 and
        ' IntervaloProvas is 00:10, the new slot is 10:40.
        Dim novaHora = ultimaInscricao.Max(Function(x) (x.Hora.ToTimeSpan)) + prova.TempoProva.ToTimeSpan + prova.IntervaloProvas.ToTimeSpan
        inscricao.Hora = novaHora.Hours.ToString.PadLeft(2, "0") + ":" + novaHora.Minutes.ToString.PadLeft(2, "0")
      Else
        ' The first enrolment in an individual exam takes the exam's own start date and time.
        inscricao.Data = prova.Data
        inscricao.Hora = prova.Hora
      End If
    Else
      inscricao.Data = prova.Data
      inscricao.Hora = prova.Hora
    End If

    Return Save(inscricao)

  End Function

End Class

End Namespace
