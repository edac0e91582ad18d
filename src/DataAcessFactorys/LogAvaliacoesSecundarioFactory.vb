' Reads and writes LogAvaliacoesSecundario entries through ImagensDataConnection.DBFactory,
' opening one connection per call. Every read loads its rows and then drops, in memory, those
' whose creator name contains I9_ in any letter case. The single-type read and the three-argument
' Save only delegate to the list read and the entity Save.
Imports SubSonic
Imports LorroTix.ImagensOrmModel
Imports ServiceStack.OrmLite
Imports System.Data
Imports System.Linq.Expressions
Imports System.Data.SqlClient


Namespace LorroTix.DataAcessFactorys
Public Class LogAvaliacoesSecundarioFactory

    Public Shared Function GetAll() As List(Of LogAvaliacoesSecundario)
        Using db As IDbConnection = LorroTix.ImagensDataConnection.DBFactory.OpenDbConnection
            Dim l = db.Select(Of LogAvaliacoesSecundario)()
            ' Example: a CreatedBy of "ab_i9_x" upper-cases to "AB_I9_X" and is removed.
            l.RemoveAll(Function(x) x.CreatedBy.ToUpper.Contains("I9_"))

            Return l
        End Using
    End Function

    Public Shared Function GetAll(ByVal tipo As String) As List(Of LogAvaliacoesSecundario)
        Return GetAll(New String() {tipo}.ToList)
    End Function

    Public Shared Function GetAll(ByVal tipos As List(Of String)) As List(Of LogAvaliacoesSecundario)
        Using db As IDbConnection = LorroTix.ImagensDataConnection.DBFactory.OpenDbConnection
            Dim l = db.Select(Of LogAvaliacoesSecundario)(Function(x) tipos.Contains(x.TipoLog))
            l.RemoveAll(Function(x) x.CreatedBy.ToUpper.Contains("I9_"))
            Return l
        End Using
    End Function

    Public Shared Sub Save(ByVal org As LogAvaliacoesSecundario)
        Using db As IDbConnection = LorroTix.ImagensDataConnection.DBFactory.OpenDbConnection
            db.Save(Of LogAvaliacoesSecundario)(org)
            ' When Id is 0, the key generated by the insert is read back onto the caller's object.
            If org.Id = 0 Then
                org.Id = CInt(db.GetLastInsertId)
            End If
        End Using
    End Sub

    Public Shared Sub Save(ByVal user As String, ByVal log As String, ByVal tipo As String)
        Dim logAvaliacao As New LogAvaliacoesSecundario
        logAvaliacao.CreatedBy = user
        logAvaliacao.TipoLog = tipo
        ' Id is left at 0, so the delegated Save reads back the new key.
        logAvaliacao.CreatedOn = Now()
        logAvaliacao.LogValue = log

        Save(logAvaliacao)

    End Sub

End Class
End Namespace
