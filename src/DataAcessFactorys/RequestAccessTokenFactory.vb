' Persists a RequestAccessToken through OrmLite's Save, using a dedicated connection disposed
' right after the write.
Imports SubSonic
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentDataConnection

Namespace LorroTix.DataAcessFactorys
Public Class RequestAccessTokenFactory

    Public Shared Sub Save(p As RequestAccessToken)
        Using db = DBFactory.OpenDbConnection()
            db.Save(p)
        End Using
    End Sub
End Class
End Namespace
