' Persists reschedule requests and extra-class requests, along with their child rows, through
' OrmLite, opening a fresh connection on each call. Saves write the parent first so that its
' generated id can be copied into the children before they are saved. Deletion is soft: rows get
' DeletedOn and DeletedBy stamped and are saved again, and the reads here skip rows whose
' DeletedOn is set.
Imports System.Web.Security
Imports LorroTix
Imports LorroTix.DataAcessFactorys
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite
Imports LorroTix.Sql

Namespace LorroTix.DataAcessFactorys
Public Class ReagendamentoFactory

    Public Shared Function GetAulasExtraProfessor(idProfessor As Integer) As List(Of PedidoAulaExtra)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            Dim aulas = db.Select(Of PedidoAulaExtra)(Function(p) p.IdProfessor = idProfessor AndAlso p.DeletedOn = Nothing)
            If aulas.Any Then
                For Each a In aulas
                    ' Fetches the service row with a separate query per request and keeps only the
                    ' first non-deleted match; a request without one gets Nothing.
                    a.Servico = db.FirstOrDefault(Of PedidoAulaExtraServico)(Function(x) x.IdPedidoAulaExtra = a.Id AndAlso x.DeletedOn = Nothing)
                Next
            End If
            Return aulas
        End Using
    End Function

    Public Shared Function Save(p As PedidoReagendamento) As PedidoReagendamento
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            db.Save(p)

            ' After an insert the object's Id is still 0, so the identity is read back on the same
            ' connection; this must happen before the loops below copy p.Id into the children.
            If p.Id = 0 Then
                p.Id = db.GetLastInsertId
            End If

            For Each o In p.Origem
                o.IdPedidoReagendamento = p.Id
                db.Save(o)

                If o.Id = 0 Then
                    o.Id = db.GetLastInsertId
                End If

            Next

            For Each d In p.Destino
                d.IdPedidoReagendamento = p.Id
                db.Save(d)

                If d.Id = 0 Then
                    d.Id = db.GetLastInsertId
                End If

            Next

            Return p
        End Using
    End Function

    Public Shared Function Save(p As PedidoAulaExtra) As PedidoAulaExtra
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            db.Save(p)
            If p.Id = 0 Then
                p.Id = db.GetLastInsertId
            End If
            ' When there is no service, the request is saved on its own.
            If p.Servico IsNot Nothing Then
                p.Servico.IdPedidoAulaExtra = p.Id
                db.Save(p.Servico)
                If p.Servico.Id = 0 Then
                    p.Servico.Id = db.GetLastInsertId
                End If
            End If
            Return p
        End Using
    End Function


    Public Shared Sub Delete(p As PedidoReagendamento, user As String)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection

            ' Children are reloaded from the database by p.Id rather than taken from p.Origem or
            ' p.Destino, so already soft-deleted children are left untouched.
            Dim d = db.Select(Of PedidoReagendamentoDestino)(Function(x) x.IdPedidoReagendamento = p.Id AndAlso x.DeletedOn = Nothing)
            Dim o = db.Select(Of PedidoReagendamentoOrigem)(Function(x) x.IdPedidoReagendamento = p.Id AndAlso x.DeletedOn = Nothing)

            ' Each child delete opens its own connection and takes its own Date.Now, so child and
            ' parent DeletedOn values may differ slightly.
            d.ForEach(Sub(x) Delete(x, user))
            o.ForEach(Sub(x) Delete(x, user))

            p.DeletedOn = Date.Now
            p.DeletedBy = user

            db.Save(p)
        End Using
    End Sub

    Public Shared Sub Delete(p As PedidoReagendamentoDestino, user As String)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            p.DeletedOn = Date.Now
            p.DeletedBy = user
            db.Save(p)
        End Using
    End Sub

    Public Shared Sub Delete(p As PedidoReagendamentoOrigem, user As String)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            p.DeletedOn = Date.Now
            p.DeletedBy = user
            db.Save(p)
        End Using
    End Sub

    Public Shared Sub Delete(p As PedidoAulaExtra, user As String)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            p.DeletedOn = Date.Now
            p.DeletedBy = user
            db.Save(p)
        End Using
    End Sub


End Class
End Namespace
