Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
    Partial Public Class RascunhoFactory
        ''' <summary>
        ''' The teacher's draft saved under this key, or Nothing.
        ''' </summary>
        Public Shared Function GetRascunho(key As String, idProfessor As Integer) As Rascunhos
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                ' Both the key and the teacher id must match; with no such row FirstOrDefault
                ' yields Nothing, and the Using block closes the connection either way.
                Return db.FirstOrDefault(Of Rascunhos)(Function(x) x.Chave = key AndAlso x.IdProfessor = idProfessor)
            End Using
        End Function
    End Class
End Namespace
