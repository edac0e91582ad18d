' Static gateway to the pessoal SQL Server database, with the same operations as
' MisiDataConnection. Every call goes through the shared DBFactory. It opens a connection,
' performs one query or write, and relies on the Using block to dispose the connection on both
' success and error. Nothing stays open between calls, so two consecutive calls do not share a
' transaction, and each one opens a new connection.
Imports ServiceStack.OrmLite
Imports System.Linq.Expressions
Imports ServiceStack.OrmLite.OrmLiteUtils
Imports LorroTix

Namespace LorroTix

    Public Class PessoalDataConnection

        ''' <summary>
        ''' Created when the class is first used, from the BdItem.pessoal connection string with the
        ''' SQL Server dialect. As a public Shared field it can be replaced, and every method then
        ''' uses the new factory.
        ''' </summary>
        Public Shared DBFactory As New OrmLiteConnectionFactory(InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.pessoal), SqlServerDialect.Provider)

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

        ''' <summary>
        ''' Fetches all requested primary keys in one query. Ids with no matching row are simply
        ''' missing from the result, so asking for 5 ids where 1 is absent returns 4 rows.
        ''' </summary>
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

        ''' <summary>
        ''' Deletes by primary key with a parameterised query. The constraint requires T to be a
        ''' class with a parameterless constructor, as the OrmLite call demands.
        ''' </summary>
        Public Shared Sub DeleteByIdParam(Of T As {New, Class})(id As Integer)
            Using db = DBFactory.OpenDbConnection()
                db.DeleteByIdParam(Of T)(id)
            End Using
        End Sub

        Public Shared Function Any(Of T)() As Boolean
            Using db = DBFactory.OpenDbConnection()
                Return db.Count(Of T)() > 0
            End Using
        End Function

        ''' <summary>
        ''' True only when the filtered COUNT is above zero; for example, 1 matching row gives True.
        ''' </summary>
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
        ''' Hands back the same object that was passed in after Save runs, so the caller sees any
        ''' values set on it during the save.
        ''' </summary>
        Public Shared Function Save(obj As OrmBaseWithStatus, user AS String) As OrmBaseWithStatus
            Using db = DBFactory.OpenDbConnection()
                db.Save(obj, user)
                Return obj
            End Using
        End Function

    End Class

End Namespace
