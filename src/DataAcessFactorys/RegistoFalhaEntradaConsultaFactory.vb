' Stores entries holding a login name, an IP address and a creation time, and can list every
' stored entry with no filter. The two-argument Save builds a new entry and passes it to the
' object overload.
Imports System.Data
Imports SubSonic
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentDataConnection

Namespace LorroTix.DataAcessFactorys
Public Class RegistoFalhaEntradaConsultaFactory

    Public Shared Function GetAll() As List(Of RegistoFalhaEntradaConsulta)
        Using cnx As IDbConnection = DBFactory.OpenDbConnection()
            Return cnx.Select(Of RegistoFalhaEntradaConsulta)().ToList()

        End Using
    End Function

    Public Shared Sub Save(ByVal org As RegistoFalhaEntradaConsulta)
        Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
            db.Save(org)
            ' A new entry still has Id 0 after saving, so the generated key is read back and
            ' copied onto the caller's object.
            If org.Id = 0 Then
                org.Id = CInt(db.GetLastInsertId())
            End If
        End Using
    End Sub
    Public Shared Sub Save(login As String, ip As String)
        Dim item = New RegistoFalhaEntradaConsulta()
        item.CreatedOn = Now
        item.Login = login
        item.Ip = ip
        Save(item)
    End Sub

End Class
End Namespace
