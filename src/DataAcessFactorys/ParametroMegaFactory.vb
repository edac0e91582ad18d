' Stores a list of ParametroMega records in the IdentDataConnection database with one OrmLite
' SaveAll call, on a connection disposed afterwards.
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix.DataAcessFactorys
    Public Class ParametroMegaFactory

        Public Shared Sub SaveParametros(lista As List(Of IdentOrmModel.ParametroMega))

            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

                db.SaveAll(lista)

            End Using

        End Sub
    End Class

End Namespace
