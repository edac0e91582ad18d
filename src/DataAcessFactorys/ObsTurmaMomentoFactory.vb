' Reads and writes ObsTurmaMomento records in the AlunosDataConnection database, opening a new
' connection for each call and disposing it when the call returns. Single lookups return the first
' matching row or Nothing. GetByTurma returns every row of a turma. Saving hands the rows to
' OrmLite, one at a time or as a list.
Imports LorroTix.AlunosDataConnection
Imports LorroTix.AlunosOrmModel
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys

    Public Class ObsTurmaMomentoFactory

        Public Shared Function [Get](ByVal idObs As Integer) As ObsTurmaMomento

            Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                Return db.FirstOrDefault(Of ObsTurmaMomento)(Function(x) x.Id = idObs)

            End Using

        End Function

        Public Shared Function GetByTurmaAndMomento(idTurma As Integer, idMomento As Integer) As ObsTurmaMomento

            Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                ' If several rows share the same turma and momento, only the first one the query
                ' returns is given back.
                Return db.FirstOrDefault(Of ObsTurmaMomento)(Function(x) x.IdTurma = idTurma AndAlso x.IdMomento = idMomento)

            End Using

        End Function

        Public Shared Function GetByTurma(idTurma As Integer) As List(Of ObsTurmaMomento)

            Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                Return db.Select(Of ObsTurmaMomento)(Function(x) x.IdTurma = idTurma).ToList

            End Using

        End Function

        Public Shared Sub Save(p As ObsTurmaMomento)


            Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                ' OrmLite Save inserts the row or updates it, depending on whether its primary key
                ' already exists.
                db.Save(p)

            End Using

        End Sub

        Public Shared Sub Save(lista As List(Of ObsTurmaMomento))
            Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                db.SaveAll(lista)

            End Using

        End Sub

    End Class
End Namespace
