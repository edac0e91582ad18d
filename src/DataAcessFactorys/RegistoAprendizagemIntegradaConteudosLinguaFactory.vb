' Reads and writes one student's integrated-learning language-content records through OrmLite.
' Each method opens and disposes its own DBFactory connection, so calls share no state and need no
' order. Every read filters out rows whose Deleted flag is set, which is why Delete marks the row
' and saves it instead of removing it.
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentDataConnection
Imports System.Data
Imports SubSonic
Imports ServiceStack.OrmLite
Namespace LorroTix.DataAcessFactorys
Public Class RegistoAprendizagemIntegradaConteudosLinguaFactory

    Public Shared Function [Get](ByVal idAluno As Integer, ByVal anoLetivo As Integer) As List(Of RegistoAprendizagemIntegradaConteudosLingua)
        Using db = DBFactory.OpenDbConnection()
            Return db.SelectParam(Of RegistoAprendizagemIntegradaConteudosLingua)(Function(x) x.IdAluno = idAluno AndAlso x.AnoLetivo = anoLetivo AndAlso x.Deleted = False)
        End Using
    End Function

    Public Shared Function [Get](ByVal idAluno As Integer) As List(Of RegistoAprendizagemIntegradaConteudosLingua)
        Using db = DBFactory.OpenDbConnection()
            Return db.SelectParam(Of RegistoAprendizagemIntegradaConteudosLingua)(Function(x) x.IdAluno = idAluno AndAlso x.Deleted = False)
        End Using
    End Function

    Public Shared Function GetAnosLetivos(ByVal idAluno As Integer) As List(Of Integer)
        Using db = DBFactory.OpenDbConnection()
            ' The query projects only AnoLetivo, so a year comes back once for each non-deleted
            ' record the student has in it, not once per distinct year.
            Dim q = db.CreateExpression(Of RegistoAprendizagemIntegradaConteudosLingua)().Select(Function(x) x.AnoLetivo).Where(Function(x) x.IdAluno = idAluno AndAlso x.Deleted = False)
            Return db.SqlList(Of Integer)(q.ToSelectStatement())
        End Using
    End Function

    Public Shared Sub Save(ByVal p As RegistoAprendizagemIntegradaConteudosLingua)
        Using cnx As IDbConnection = DBFactory.OpenDbConnection()
            cnx.Save(p)
        End Using
    End Sub

    Public Shared Sub Delete(ByVal p As RegistoAprendizagemIntegradaConteudosLingua, ByVal user As String)
        Using cnx As IDbConnection = DBFactory.OpenDbConnection()
            ' The caller's object is changed in place before Save writes it back; afterwards both
            ' Get overloads stop returning it.
            p.Deleted = True
            p.DeletedOn = Now
            p.DeletedBy = user
            cnx.Save(p)
        End Using
    End Sub
End Class
End Namespace
