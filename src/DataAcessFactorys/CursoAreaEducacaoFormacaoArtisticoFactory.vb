' Static data access for CursoAreaEducacaoFormacaoArtistico records through OrmLite. Every method
' opens its own connection from AlunosDataConnection.DBFactory and disposes it before returning,
' so calls share no connection or state and can run in any order.
Imports SubSonic
Imports LorroTix.AlunosOrmModel
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix.DataAcessFactorys
Public Class CursoAreaEducacaoFormacaoArtisticoFactory

    Public Shared Function [Get]() As List(Of CursoAreaEducacaoFormacaoArtistico)
        Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection
            Return db.Select(Of CursoAreaEducacaoFormacaoArtistico)().ToList
        End Using

    End Function

    Public Shared Function GetByCodigoInterno(ByVal codigoInterno As Integer) As CursoAreaEducacaoFormacaoArtistico
        Using db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection
            ' Yields Nothing when no row has the given Codigo_Interno; if several rows match, only
            ' the first is returned.
            Return db.FirstOrDefault(Of CursoAreaEducacaoFormacaoArtistico)(Function(x) x.Codigo_Interno = codigoInterno)
        End Using

    End Function

    Public Shared Function Save(ByVal p As CursoAreaEducacaoFormacaoArtistico) As CursoAreaEducacaoFormacaoArtistico
        Using Db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection
            Db.Save(Of CursoAreaEducacaoFormacaoArtistico)(p)
        End Using
        ' Returns the same instance that was passed in, after the connection has been disposed.
        Return p
    End Function

    Public Shared Sub Delete(ByVal p As CursoAreaEducacaoFormacaoArtistico)
        Using Db As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection
            Db.Delete(Of CursoAreaEducacaoFormacaoArtistico)(p)
        End Using
    End Sub

End Class
End Namespace
