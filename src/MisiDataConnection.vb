' Static gateway to the misi SQL Server database through OrmLite. Every method uses the one shared
' factory, which is built from the BdItem.misi connection string. Each call opens its own
' connection, runs a single OrmLite operation and disposes the connection in the Using block, even
' when that operation throws. Callers never hold a connection, and no transaction spans two calls.
' Results come back as lists or plain values, so they stay usable after the connection closes.
Imports ServiceStack.OrmLite
Imports System.Linq.Expressions
Imports ServiceStack.OrmLite.OrmLiteUtils
Imports LorroTix

Namespace LorroTix

    Public Class MisiDataConnection

        ''' <summary>
        ''' Built once, when the class is first used; the SQL Server dialect makes OrmLite generate
        ''' T-SQL. It is a public Shared field, so reassigning it redirects every later call.
        ''' </summary>
        Public Shared DBFactory As New OrmLiteConnectionFactory(InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.misi), SqlServerDialect.Provider)

        Public Shared Function [Select](Of T)() As List(Of T)
            Using db = DBFactory.OpenDbConnection()
                Return db.Select(Of T)()
            End Using
        End Function

        Public Shared Function [Select](Of T)(filtro As Expression(Of Func(Of T, Boolean))) As List(Of T)
            Using db = DBFactory.OpenDbConnection()
                Return db.Select(filtro)
            End Using
        End Function

        Public Shared Function GetByIDs(Of T)(ids As IEnumerable(Of Integer)) As List(Of T)
            Using db = DBFactory.OpenDbConnection()
                Return db.GetByIds(Of T)(ids)
            End Using
        End Function

        Public Shared Function GetByID(Of T)(id As Integer) As T
            Using db = DBFactory.OpenDbConnection()
                Return db.GetById(Of T)(id)
            End Using
        End Function

        Public Shared Sub DeleteByIdParam(Of T As {New, Class})(id As Integer)
            Using db = DBFactory.OpenDbConnection()
                db.DeleteByIdParam(Of T)(id)
            End Using
        End Sub

        ''' <summary>
        ''' Gets its answer from a full COUNT instead of stopping at the first row: 3 rows give True
        ''' and 0 rows give False.
        ''' </summary>
        Public Shared Function Any(Of T)() As Boolean
            Using db = DBFactory.OpenDbConnection()
                Return db.Count(Of T)() > 0
            End Using
        End Function

        Public Shared Function Any(Of T)(filtro As Expression(Of Func(Of T, Boolean))) As Boolean
            Using db = DBFactory.OpenDbConnection()
                Return db.Count(filtro) > 0
            End Using
        End Function

        Public Shared Function Count(Of T)() As Long
            Using db = DBFactory.OpenDbConnection()
                Return db.Count(Of T)()
            End Using
        End Function

        Public Shared Function Count(Of T)(filtro As Expression(Of Func(Of T, Boolean))) As Long
            Using db = DBFactory.OpenDbConnection()
                Return db.Count(filtro)
            End Using
        End Function

        ''' <summary>
        ''' Returns the single value that field selects over the rows matching where, such as a
        ''' maximum or a column value, as OrmLite GetScalar computes it.
        ''' </summary>
        Public Shared Function GetScalar(Of T, TKey)(field As Expression(Of Func(Of T, TKey)), where As Expression(Of Func(Of T, Boolean))) As TKey
            Using db = DBFactory.OpenDbConnection()
                Return db.GetScalar(field, where)
            End Using
        End Function

        Public Shared Function GetScalar(Of T, TKey)(field As Expression(Of Func(Of T, TKey))) As TKey
            Using db = DBFactory.OpenDbConnection()
                Return db.GetScalar(field)
            End Using
        End Function

        ''' <summary>
        ''' Returns the same obj instance it was given, not a reloaded copy. The caller therefore
        ''' sees whatever the Save call changed on that object.
        ''' </summary>
        Public Shared Function Save(obj As OrmBaseWithStatus, user AS String) As OrmBaseWithStatus
            Using db = DBFactory.OpenDbConnection()
                db.Save(obj, user)
                Return obj
            End Using
        End Function

    End Class

End Namespace
