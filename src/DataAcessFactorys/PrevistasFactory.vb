' Reads and saves PrevistasSemestral rows, looked up by IdOfertaTurno, and
' PrevistasGlobalSemestral rows, looked up by IdTurma, through OrmLite. Each shared method opens
' its own connection from AlunosDataConnection.DBFactory, runs one query or save, and disposes the
' connection when its Using block ends, so the methods share no state and need no call order.
Imports LorroTix.AlunosOrmModel
Imports System.Data
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys

    Public Class PrevistasFactory

        ''' <summary>
        ''' Filters only on IdOfertaTurno and returns an empty list, not Nothing, when no row
        ''' matches.
        ''' </summary>
        Public Shared Function GetByDisciplina(idOfertaTurno As Integer) As List(Of PrevistasSemestral)
            Using vDB As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                Return vDB.Select(Of PrevistasSemestral)(Function(x) x.IdOfertaTurno = idOfertaTurno).ToList
            End Using

        End Function

        Public Shared Function GetByDisciplinaAndMomento(idOfertaTurno As Integer, idMomento As Integer) As PrevistasSemestral
            Using vDB As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                ' Returns Nothing when no row has both values.
                Return vDB.FirstOrDefault(Of PrevistasSemestral)(Function(x) x.IdOfertaTurno = idOfertaTurno AndAlso x.IdMomento = idMomento)
            End Using

        End Function

        Public Shared Sub SavePrevista(p As PrevistasSemestral)
            Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                ' OrmLite Save inserts when the primary key is not yet stored and updates the
                ' existing row otherwise.
                db.Save(p)
            End Using

        End Sub

        Public Shared Function GetByTurma(idTurma As Integer) As List(Of PrevistasGlobalSemestral)
            Using vDB As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                Return vDB.Select(Of PrevistasGlobalSemestral)(Function(x) x.IdTurma = idTurma).ToList
            End Using

        End Function

        Public Shared Sub SavePrevistaGlobal(p As PrevistasGlobalSemestral)
            Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection

                db.Save(p)
            End Using

        End Sub

    End Class



End Namespace
