' Exposes OrmLite data access: generic fetch-all and fetch-by-id for OrmBase types through
' IdentDataConnection, and a query returning the target-audience rows linked to one circular.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports Sistema.GestaoEscolar
Imports LorroTix
Imports System.Linq.Expressions
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Public Class BaseDataAcessFactory


#Region "Orm - Lite "

    ''' <summary>
    ''' Loads every row of T with no filter.
    ''' </summary>
    Public Function [Get](Of T As OrmBase)() As List(Of T)
        Return IdentDataConnection.[Select](Of T)()
    End Function

    Public Function GetByID(Of T As OrmBase)(id As Integer) As T
        Return IdentDataConnection.GetByID(Of T)(id)
    End Function

#End Region

#Region " Circular PublicoAlvo "

    Public Function GetTurmasPublicoAlvo(idCircular As Integer) As List(Of LorroTix.AlunosOrmModel.CircularPublicoAlvo)

        ' Opens a new connection for this call; the Using block disposes it once the query result
        ' is returned.
        Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()

            Return db.Where(Of LorroTix.AlunosOrmModel.CircularPublicoAlvo)(Function(x) x.FK_Circular = idCircular)
        End Using

    End Function

#End Region

End Class
End Namespace
