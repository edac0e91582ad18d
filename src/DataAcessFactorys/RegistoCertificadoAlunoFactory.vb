' Gives per-student access to certificate records in the same pattern as the sibling factories,
' with one short-lived connection per call. Reads select by student and optionally by school year.
' They hide soft-deleted rows, so a record removed through Delete stays in the table but is no
' longer returned.
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentDataConnection
Imports System.Data
Imports SubSonic
Imports ServiceStack.OrmLite
Namespace LorroTix.DataAcessFactorys
Public Class RegistoCertificadoAlunoFactory

    Public Shared Function [Get](ByVal idAluno As Integer, ByVal anoLetivo As Integer) As List(Of RegistoCertificadoAluno)
        Using db = DBFactory.OpenDbConnection()
            Return db.SelectParam(Of RegistoCertificadoAluno)(Function(x) x.IdAluno = idAluno AndAlso x.AnoLetivo = anoLetivo AndAlso x.Deleted = False)
        End Using
    End Function

    Public Shared Function [Get](ByVal idAluno As Integer) As List(Of RegistoCertificadoAluno)
        Using db = DBFactory.OpenDbConnection()
            Return db.SelectParam(Of RegistoCertificadoAluno)(Function(x) x.IdAluno = idAluno AndAlso x.Deleted = False)
        End Using
    End Function

    Public Shared Function GetAnosLetivos(ByVal idAluno As Integer) As List(Of Integer)
        Using db = DBFactory.OpenDbConnection()
            ' SqlList runs the generated SELECT and returns the single integer column, with
            ' duplicates kept when several records share a year.
            Dim q = db.CreateExpression(Of RegistoCertificadoAluno)().Select(Function(x) x.AnoLetivo).Where(Function(x) x.IdAluno = idAluno AndAlso x.Deleted = False)
            Return db.SqlList(Of Integer)(q.ToSelectStatement())
        End Using
    End Function

    Public Shared Sub Save(ByVal p As RegistoCertificadoAluno)
        Using cnx As IDbConnection = DBFactory.OpenDbConnection()
            cnx.Save(p)
        End Using
    End Sub

    Public Shared Sub Delete(ByVal p As RegistoCertificadoAluno, ByVal user As String)
        Using cnx As IDbConnection = DBFactory.OpenDbConnection()
            ' The deletion time comes from Now, the server's local clock, and the user string is
            ' stored as given.
            p.Deleted = True
            p.DeletedOn = Now
            p.DeletedBy = user
            cnx.Save(p)
        End Using
    End Sub
End Class
End Namespace
