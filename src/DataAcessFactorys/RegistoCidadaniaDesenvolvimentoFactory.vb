' Loads, lists the years of, saves and soft-deletes citizenship-and-development records for a
' student. Each method works on its own disposed connection. Get and GetAnosLetivos apply the same
' "Deleted = False" condition, so they stay consistent with Delete.
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentDataConnection
Imports System.Data
Imports SubSonic
Imports ServiceStack.OrmLite
Namespace LorroTix.DataAcessFactorys
Public Class RegistoCidadaniaDesenvolvimentoFactory

    Public Shared Function [Get](ByVal idAluno As Integer, ByVal anoLetivo As Integer) As List(Of RegistoCidadaniaDesenvolvimento)
        Using db = DBFactory.OpenDbConnection()
            Return db.SelectParam(Of RegistoCidadaniaDesenvolvimento)(Function(x) x.IdAluno = idAluno AndAlso x.AnoLetivo = anoLetivo AndAlso x.Deleted = False)
        End Using
    End Function

    Public Shared Function [Get](ByVal idAluno As Integer) As List(Of RegistoCidadaniaDesenvolvimento)
        Using db = DBFactory.OpenDbConnection()
            Return db.SelectParam(Of RegistoCidadaniaDesenvolvimento)(Function(x) x.IdAluno = idAluno AndAlso x.Deleted = False)
        End Using
    End Function

    Public Shared Function GetAnosLetivos(ByVal idAluno As Integer) As List(Of Integer)
        Using db = DBFactory.OpenDbConnection()
            ' The expression builder turns the two lambdas into a projected, filtered SELECT whose
            ' text is then executed by SqlList.
            Dim q = db.CreateExpression(Of RegistoCidadaniaDesenvolvimento)().Select(Function(x) x.AnoLetivo).Where(Function(x) x.IdAluno = idAluno AndAlso x.Deleted = False)
            Return db.SqlList(Of Integer)(q.ToSelectStatement())
        End Using
    End Function

    Public Shared Sub Save(ByVal p As RegistoCidadaniaDesenvolvimento)
        Using cnx As IDbConnection = DBFactory.OpenDbConnection()
            cnx.Save(p)
        End Using
    End Sub

    Public Shared Sub Delete(ByVal p As RegistoCidadaniaDesenvolvimento, ByVal user As String)
        Using cnx As IDbConnection = DBFactory.OpenDbConnection()
            ' Only the three deletion fields are set here; Save persists the whole object, so any
            ' other unsaved changes on it are written too.
            p.Deleted = True
            p.DeletedOn = Now
            p.DeletedBy = user
            cnx.Save(p)
        End Using
    End Sub
End Class
End Namespace
