' Lets callers run common OrmLite reads and writes straight from an OrmLiteConnectionFactory
' instead of managing an IDbConnection themselves. Every method follows the same pattern: open a
' new connection from the factory, hand it to the matching ServiceStack.OrmLite extension, and
' dispose the connection when the Using block ends. Because of this, no connection or transaction
' is shared between calls, so two calls in a row run on separate connections.
' SaveAllWithTransaction is the only method that groups several writes into one unit of work.
Imports System.Data
Imports System.Runtime.CompilerServices
Imports ServiceStack.OrmLite
Imports System.Linq.Expressions

Namespace LorroTix
Public Module OrmLiteConnectionFactoryExtensions

#Region " OrmLiteReadConnectionExtensions"

    ''' <summary>
    ''' The result is fully built before the Using block closes the connection. The caller therefore
    ''' gets plain objects that stay usable after the connection is gone.
    ''' </summary>
    <Extension()>
    Public Function FirstOrDefault(Of T)(conn As OrmLiteConnectionFactory, filtro As Expression(Of Func(Of T, Boolean))) As T
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.FirstOrDefault(Of T)(db, filtro)
        End Using
    End Function

    <Extension()>
    Public Function SqlList(Of T)(conn As OrmLiteConnectionFactory, sql As String) As List(Of T)
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.OrmLiteReadConnectionExtensions.SqlList(Of T)(db, sql)
        End Using
    End Function

    <Extension()>
    Public Function SqlList(Of T)(conn As OrmLiteConnectionFactory, sql As String, anonType As Object) As List(Of T)
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.OrmLiteReadConnectionExtensions.SqlList(Of T)(db, sql, anonType)
        End Using
    End Function

    ''' <summary>
    ''' Calls the library method by its full name, so there is no confusion with this module's own
    ''' Select overloads on the factory type. The returned list is complete before the connection is
    ''' disposed.
    ''' </summary>
    <Extension()>
    Public Function [Select](Of T)(conn As OrmLiteConnectionFactory) As List(Of T)
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.OrmLiteReadConnectionExtensions.Select(Of T)(db)
        End Using
    End Function

    <Extension()>
    Public Function [Select](Of T)(conn As OrmLiteConnectionFactory, filtro As Expression(Of Func(Of T, Boolean))) As List(Of T)
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.Select(Of T)(db, filtro)
        End Using
    End Function

    <Extension()>
    Public Function SelectParam(Of T)(conn As OrmLiteConnectionFactory, filtro As Expression(Of Func(Of T, Boolean))) As List(Of T)
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.SelectParam(Of T)(db, filtro)
        End Using
    End Function

    ''' <summary>
    ''' Every id in the sequence is passed to the library in a single call, so all of them are read
    ''' over one connection.
    ''' </summary>
    <Extension()>
    Public Function GetByIDs(Of T)(conn As OrmLiteConnectionFactory, ids As IEnumerable(Of Integer)) As List(Of T)
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.OrmLiteReadConnectionExtensions.GetByIds(Of T)(db, ids)
        End Using
    End Function

    <Extension()>
    Public Function GetByID(Of T)(conn As OrmLiteConnectionFactory, id As Integer) As T
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.OrmLiteReadConnectionExtensions.GetById(Of T)(db, id)
        End Using
    End Function

#End Region

#Region " OrmLiteWriteConnectionExtensions"

    ''' <summary>
    ''' The New and Class constraints are required by the library's DeleteByIdParam, which this
    ''' method calls directly.
    ''' </summary>
    <Extension()>
    Public Sub DeleteByIdParam(Of T As {New, Class})(conn As OrmLiteConnectionFactory, id As Integer)
        Using db As IDbConnection = conn.OpenDbConnection
            ServiceStack.OrmLite.OrmLiteWriteConnectionExtensions.DeleteByIdParam(Of T)(db, id)
        End Using
    End Sub

#End Region

#Region " ReadConnectionExtensions"

    ''' <summary>
    ''' Answers by counting rows and comparing with 0L. For example, a table with 3 rows gives 3
    ''' &gt; 0, so True; an empty table gives 0, so False. The whole count is computed, not just a
    ''' check for one row.
    ''' </summary>
    <Extension()>
    Public Function Any(Of T)(conn As OrmLiteConnectionFactory) As Boolean
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.Count(Of T)(db) > 0L
        End Using
    End Function

    <Extension()>
    Public Function Any(Of T)(conn As OrmLiteConnectionFactory, filtro As Expression(Of Func(Of T, Boolean))) As Boolean
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.Count(Of T)(db, filtro) > 0L
        End Using
    End Function

    <Extension()>
    Public Function Count(Of T)(conn As OrmLiteConnectionFactory) As Long
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.Count(Of T)(db)
        End Using
    End Function

    <Extension()>
    Public Function Count(Of T)(conn As OrmLiteConnectionFactory, filtro As Expression(Of Func(Of T, Boolean))) As Long
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.Count(Of T)(db, filtro)
        End Using
    End Function

    <Extension()>
    Public Function GetScalar(Of T, TKey)(conn As OrmLiteConnectionFactory, field As Expression(Of Func(Of T, TKey)), where As Expression(Of Func(Of T, Boolean))) As TKey
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.GetScalar(Of T, TKey)(db, field, where)
        End Using
    End Function

    <Extension()>
    Public Function GetScalar(Of T, TKey)(conn As OrmLiteConnectionFactory, field As Expression(Of Func(Of T, TKey))) As TKey
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.ReadConnectionExtensions.GetScalar(Of T, TKey)(db, field)
        End Using
    End Function

#End Region

#Region " WriteConnectionExtensions"

    ''' <summary>
    ''' Both optional expressions are passed through as they are, even when Nothing. The library
    ''' decides which columns and rows are updated, and the return value is its count of affected
    ''' rows.
    ''' </summary>
    <Extension()>
    Public Function UpdateOnly(Of T, TKey)(conn As OrmLiteConnectionFactory, obj As T, Optional ByVal onlyFields As Expression(Of Func(Of T, TKey)) = Nothing, Optional ByVal where As Expression(Of Func(Of T, Boolean)) = Nothing) As Integer
        Using db As IDbConnection = conn.OpenDbConnection
            Return ServiceStack.OrmLite.WriteConnectionExtensions.UpdateOnly(Of T, TKey)(db, obj, onlyFields, where)
        End Using
    End Function

    ''' <summary>
    ''' All objects in the ParamArray are inserted over one connection.
    ''' </summary>
    <Extension()>
    Public Sub Insert(Of T As New)(conn As OrmLiteConnectionFactory, ParamArray objs As T())
        Using db As IDbConnection = conn.OpenDbConnection
            ServiceStack.OrmLite.OrmLiteWriteConnectionExtensions.Insert(Of T)(db, objs)
        End Using
    End Sub

    ''' <summary>
    ''' Returns the same instance it was given, after db.Save has run on it. Any changes Save makes
    ''' to the object, such as a new Id, are visible to the caller.
    ''' </summary>
    <Extension()>
    Public Function Save(conn As OrmLiteConnectionFactory, obj As OrmBaseWithStatus, user As String) As OrmBaseWithStatus
        Using db As IDbConnection = conn.OpenDbConnection
            db.Save(obj, user)
            Return obj
        End Using
    End Function

    <Extension()>
    Public Sub SaveAll(conn As OrmLiteConnectionFactory, obj As IEnumerable(Of OrmBaseWithStatus), user As String)
        Using db As IDbConnection = conn.OpenDbConnection
            db.SaveAll(obj, user)
        End Using
    End Sub

    ''' <summary>
    ''' Atualiza todos ou nenhum dos items de uma lista
    ''' </summary>
    ''' <remarks></remarks>
    <Extension()>
    Public Function SaveAllWithTransaction(conn As OrmLiteConnectionFactory, obj As IEnumerable(Of OrmBaseWithStatus), user As String) As Boolean
        Using db As IDbConnection = conn.OpenDbConnection
            ' The transaction is opened on the same connection that every Save below uses, so all
            ' saves belong to it. Both Using blocks dispose even when a Return leaves them early.
            Using transaction As IDbTransaction = db.OpenTransaction
                ' On a rollback, items that were new get Id 0 back, so a retry inserts them again.
                Dim novos = obj.Where(Function(o) o.Id = 0).ToList()
                Try
                    ' obj is enumerated twice, once to build the list of new items and once here.
                    ' A lazily generated sequence must yield the same instances both times, or the
                    ' Id reset would miss items.
                    For Each item As OrmBaseWithStatus In obj
                        db.Save(item, user)
                    Next
                    ' Commit happens only after every item has saved. An exception from any Save,
                    ' or from Commit itself, goes to the Catch block.
                    transaction.Commit()
                    Return True
                Catch
                    ' Rolling back discards every save made in this transaction, so none of the
                    ' list stays in the database. Resetting the in-memory Ids keeps the objects
                    ' consistent with that outcome.
                    transaction.Rollback()
                    novos.ForEach(Sub(o) o.Id = 0)
                    Return False
                End Try
            End Using
        End Using

    End Function

#End Region


#Region " ADO NET "

#End Region

End Module
End Namespace
