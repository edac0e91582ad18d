' Looks up, saves and deletes HabSecundarioDistribuicacao records in the database reached through
' IdentDataConnection.DBFactory, each call opening and disposing its own connection.
Imports SubSonic
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix.DataAcessFactorys
Public Class HabSecundarioDistribuicaoFactory

    Public Shared Function GetByIdHabilitacaoSecundarioNotas(ByVal id As Integer) As HabSecundarioDistribuicacao
        Using db As IDbConnection = LorroTix.IdentDataConnection.DBFactory.OpenDbConnection
            ' Returns the first record whose IdHabilitacoesSecundarioNotas equals id, or Nothing
            ' when none does.
            Return db.FirstOrDefault(Of HabSecundarioDistribuicacao)(Function(x) x.IdHabilitacoesSecundarioNotas = id)
        End Using
    End Function

    Public Shared Sub Save(ByVal d As HabSecundarioDistribuicacao, ByVal user As String)
        Using Db As IDbConnection = LorroTix.IdentDataConnection.DBFactory.OpenDbConnection
            ' Uses the Save overload that also receives the user name.
            Db.Save(d, user)
        End Using
    End Sub

    Public Shared Sub Delete(ByVal d As HabSecundarioDistribuicacao)
        Using Db As IDbConnection = LorroTix.IdentDataConnection.DBFactory.OpenDbConnection
            Db.Delete(Of HabSecundarioDistribuicacao)(d)
        End Using
    End Sub


End Class
End Namespace
