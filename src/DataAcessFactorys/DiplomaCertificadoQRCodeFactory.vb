' Saves DiplomaCertificadoQRCode rows through OrmLite. Each call opens its own connection and
' disposes it when the call ends.
Imports ServiceStack.OrmLite
Imports ServiceStack.Text
Imports ImagensDataConnection

Namespace LorroTix.DataAcessFactorys
    Public Class DiplomaCertificadoQRCodeFactory

        Public Shared Sub Save(ByVal p As ImagensOrmModel.DiplomaCertificadoQRCode)
            Using c = ImagensDataConnection.DBFactory.OpenDbConnection
                c.Save(p)
            End Using
        End Sub

        Public Shared Sub Delete(ByVal p As ImagensOrmModel.DiplomaCertificadoQRCode, ByVal user As String)
            Using c = ImagensDataConnection.DBFactory.OpenDbConnection
                ' Delete is a soft delete: it flags the row and stamps the current time and user,
                ' then saves it without removing it.
                p.Deleted = True
                p.DeletedOn = Now
                p.DeletedBy = user
                c.Save(p)
            End Using
        End Sub

    End Class
End Namespace
