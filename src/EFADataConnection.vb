' Wraps ServiceStack OrmLite for the EFA database in shared methods, so callers can read and write
' the EFA model types without managing connections. One shared factory holds the connection string
' and the SQL Server dialect. Every method opens its own connection from that factory, makes one
' OrmLite call and disposes the connection on return, so no connection outlives a call. Only
' SaveAllWithTransaction opens a transaction, and that is the only way to group several writes so
' they succeed or fail together.
Imports System.Linq.Expressions
Imports System.Data
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Imports ServiceStack
Imports LorroTix.EFAOrmModel

Namespace LorroTix
Public Class EFADataConnection

    ''' <summary>
    ''' Built once, when the class is first used, from the connection string for BdItem.Efa. It is a
    ''' public mutable field, so replacing it redirects every method below, including calls already
    ''' in progress on other threads.
    ''' </summary>
    Public Shared DBFactory As OrmLiteConnectionFactory = New OrmLiteConnectionFactory(SQL.GetConnectionString([Shared].BdItem.Efa), SqlServerDialect.Provider)

    ''' <summary>
    ''' Unlike the other members, this hands the open connection to the caller, who must dispose it.
    ''' </summary>
    Public Shared Function OpenDbConnection() As IDbConnection
        Return DBFactory.OpenDbConnection
    End Function

    ''' <summary>
    ''' The Return inside Using still disposes the connection after the query runs, so the returned
    ''' entity is detached from any connection.
    ''' </summary>
    Public Shared Function FirstOrDefault(Of T)(filtro As Expression(Of Func(Of T, Boolean))) As T
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.FirstOrDefault(filtro)

        End Using
    End Function
    ''' <summary>
    ''' Loads every row of T's table in one round trip; there is no paging.
    ''' </summary>
    Public Shared Function [Select](Of T)() As List(Of T)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.Select(Of T)()
        End Using
    End Function
    Public Shared Function [Select](Of T)(filtro As Expression(Of Func(Of T, Boolean))) As List(Of T)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.Select(filtro)
        End Using
    End Function

    ''' <summary>
    ''' The ids are sent in a single query; the result holds only rows that exist, so its count can
    ''' be lower than the number of ids.
    ''' </summary>
    Public Shared Function GetByIDs(Of T)(ids As IEnumerable(Of Integer)) As List(Of T)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.GetByIds(Of T)(ids)
        End Using
    End Function
    Public Shared Function GetByID(Of T)(id As Integer) As T
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.GetById(Of T)(id)
        End Using
    End Function

    ''' <summary>
    ''' The extension is called through its module name rather than as a method on bdi.
    ''' </summary>
    Public Shared Sub DeleteByIdParam(Of T As {New, Class})(id As Integer)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            OrmLiteWriteConnectionExtensions.DeleteByIdParam(Of T)(bdi, id)
        End Using
    End Sub
    ''' <summary>
    ''' Any is computed by counting every matching row and testing for more than zero, so on large
    ''' tables it costs a full count.
    ''' </summary>
    Public Shared Function Any(Of T)() As Boolean
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return (bdi.Count(Of T)() > 0)
        End Using
    End Function
    Public Shared Function Any(Of T)(filtro As Expression(Of Func(Of T, Boolean))) As Boolean
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return (bdi.Count(filtro) > 0)
        End Using
    End Function
    Public Shared Function Count(Of T)() As Long
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.Count(Of T)()
        End Using
    End Function

    Public Shared Function Count(Of T)(filtro As Expression(Of Func(Of T, Boolean))) As Long
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.Count(filtro)
        End Using
    End Function
    ''' <summary>
    ''' TKey is the type of the selected field, and the result is returned as that type.
    ''' </summary>
    Public Shared Function GetScalar(Of T, TKey)(field As Expression(Of Func(Of T, TKey)), where As Expression(Of Func(Of T, Boolean))) As TKey
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.GetScalar(field, where)
        End Using
    End Function
    Public Shared Function GetScalar(Of T, TKey)(field As Expression(Of Func(Of T, TKey))) As TKey
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.GetScalar(field)
        End Using
    End Function

    ''' <summary>
    ''' anonType's properties supply the named parameters used in sql; when it is Nothing, the SQL
    ''' is sent without parameters.
    ''' </summary>
    Public Shared Function SqlScalar(Of T)(sql As String, Optional anonType As Object = Nothing) As T
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.SqlScalar(Of T)(sql, anonType)
        End Using
    End Function
    Public Shared Function SqlList(Of T)(sql As String, anonType As Object) As List(Of T)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.SqlList(Of T)(sql, anonType)
        End Using
    End Function

    Public Shared Function SqlList(Of T)(sql As String) As List(Of T)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.SqlList(Of T)(sql)
        End Using
    End Function

    ''' <summary>
    ''' If onlyFields is left as Nothing, TKey cannot be inferred from the arguments and must be
    ''' given explicitly by the caller.
    ''' </summary>
    Public Shared Function UpdateOnly(Of T, TKey)(obj As T, Optional onlyFields As Expression(Of Func(Of T, TKey)) = Nothing, Optional [where] As Expression(Of Func(Of T, Boolean)) = Nothing) As Integer
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Return bdi.UpdateOnly(obj, onlyFields, [where])
        End Using
    End Function
    Public Shared Sub Insert(Of T As New)(ParamArray objs() As T)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            OrmLiteWriteConnectionExtensions.Insert(Of T)(bdi, objs)
        End Using
    End Sub
    ''' <summary>
    ''' Returns the same instance that was passed in, not a copy re-read from the database.
    ''' </summary>
    Public Shared Function Save(Of T As New)(obj As T) As T
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            OrmLiteWriteConnectionExtensions.Save(Of T)(bdi, obj)
            Return obj
        End Using
    End Function

    ''' <summary>
    ''' Uses the Save extension that also takes a user name; the object passed in is returned
    ''' unchanged as a reference.
    ''' </summary>
    Public Shared Function Save(obj As OrmBaseWithStatus, user As String) As OrmBaseWithStatus
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            bdi.Save(obj, user)
            Return obj
        End Using
    End Function

    ''' <summary>
    ''' Opens no transaction of its own here; SaveAllWithTransaction is the variant that groups the
    ''' saves and reports failure.
    ''' </summary>
    Public Shared Sub SaveAll(obj As IEnumerable(Of OrmBaseWithStatus), user As String)
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            bdi.SaveAll(obj, user)
        End Using
    End Sub

    ''' <summary>
    ''' All saves share one connection and one transaction. Any exception rolls back every save and
    ''' returns False without rethrowing, so callers learn of a failure only from the result, and
    ''' new items get Id 0 back. An empty list commits nothing and returns True.
    ''' </summary>
    Public Shared Function SaveAllWithTransaction(obj As IEnumerable(Of OrmBaseWithStatus), user As String) As Boolean
        Using bdi As IDbConnection = DBFactory.OpenDbConnection
            Using trans As IDbTransaction = bdi.OpenTransaction
                ' The new items have to be captured before any save runs, because the loop may
                ' change their Id and o.Id = 0 would then no longer pick them out.
                Dim novos = obj.Where(Function(o) o.Id = 0).ToList()
                Try
                    For Each o As OrmBaseWithStatus In obj
                        bdi.Save(o, user)
                    Next

                    trans.Commit()
                    Return True
                Catch
                    trans.Rollback()
                    ' Without this reset, a rolled-back new item would keep an Id that the
                    ' database no longer holds.
                    novos.ForEach(Sub(o) o.Id = 0)
                    Return False
                End Try
            End Using
        End Using
    End Function

End Class
End Namespace
