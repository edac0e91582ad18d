' Wraps OrmLite calls against the Ident database in static generic helpers. One shared connection
' factory is built from that database's connection string with the SQL Server dialect. Each helper
' opens its own connection from it, makes one OrmLite call, and disposes the connection when the
' Using block ends, even on an exception. Calls therefore share no connection or transaction,
' apart from SaveAllWithTransaction, which saves a whole batch inside one transaction.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
Public Class IdentDataConnection

    ''' <summary>
    ''' The field is public and shared, so other code can also open connections to this database
    ''' from it directly.
    ''' </summary>
    Public Shared DBFactory As New OrmLiteConnectionFactory(SQL.GetConnectionString([Shared].BdItem.Ident), SqlServerDialect.Provider)

#Region "ReadBase"
    ''' <summary>
    ''' Returns the first row that matches the filter, or the default of T (Nothing for classes)
    ''' when no row matches.
    ''' </summary>
    Public Shared Function FirstOrDefault(Of T)(filtro As Linq.Expressions.Expression(Of Func(Of T, Boolean))) As T
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.FirstOrDefault(filtro)
        End Using
    End Function

    Public Shared Function [Select](Of T)() As List(Of T)
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.Select(Of T)()
        End Using
    End Function
    ''' <summary>
    ''' SelectParam turns the filter expression into a parameterised WHERE clause.
    ''' </summary>
    Public Shared Function [Select](Of T)(filtro As Linq.Expressions.Expression(Of Func(Of T, Boolean))) As List(Of T)
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.SelectParam(filtro)
        End Using
    End Function
    ''' <summary>
    ''' Loads in one query all rows whose primary key is in ids.
    ''' </summary>
    Public Shared Function GetByIDs(Of T)(ids As IEnumerable(Of Integer)) As List(Of T)
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.GetByIds(Of T)(ids)
        End Using
    End Function

    Public Shared Function GetByID(Of T)(id As Integer) As T
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.GetById(Of T)(id)
        End Using
    End Function

#End Region

#Region "WriteBase"

    Public Shared Sub DeleteByIdParam(Of T As {Class, New})(id As Integer)
        Using dbOrmLite = DBFactory.OpenDbConnection()
            dbOrmLite.DeleteByIdParam(Of T)(id)
        End Using
    End Sub

    ''' <summary>
    ''' True when at least one row exists; an empty table gives a count of 0 and so False.
    ''' </summary>
    Public Shared Function Any(Of T)() As Boolean
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.Count(Of T)() > 0
        End Using
    End Function

    Public Shared Function Any(Of T)(filtro As Linq.Expressions.Expression(Of Func(Of T, Boolean))) As Boolean
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.Count(Of T)(filtro) > 0
        End Using
    End Function

    Public Shared Function Count(Of T)() As Long
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.Count(Of T)()
        End Using
    End Function

    Public Shared Function Count(Of T)(filtro As Linq.Expressions.Expression(Of Func(Of T, Boolean))) As Long
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.Count(Of T)(filtro)
        End Using
    End Function

    Public Shared Function GetScalar(Of T, TKey)(field As Linq.Expressions.Expression(Of Func(Of T, TKey)), where As Linq.Expressions.Expression(Of Func(Of T, Boolean))) As TKey
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.GetScalar(Of T, TKey)(field, where)
        End Using
    End Function

    Public Shared Function GetScalar(Of T, TKey)(field As Linq.Expressions.Expression(Of Func(Of T, TKey))) As TKey
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.GetScalar(Of T, TKey)(field)
        End Using
    End Function


    ''' <summary>
    ''' Runs raw SQL that returns a single value, and anonType, when given, supplies named
    ''' parameters for the query.
    ''' </summary>
    Public Shared Function SqlScalar(Of T)(sql As String, Optional anonType As Object = Nothing) As T
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.SqlScalar(Of T)(sql, anonType)
        End Using
    End Function

    Public Shared Function SqlList(Of T)(sql As String, anonType As Object) As List(Of T)
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.SqlList(Of T)(sql, anonType)
        End Using
    End Function

    Public Shared Function SqlList(Of T)(sql As String) As List(Of T)
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.SqlList(Of T)(sql)
        End Using
    End Function

    ''' <summary>
    ''' Writes obj's values for the chosen fields to rows that match where, and returns the number
    ''' of rows affected.
    ''' </summary>
    Public Shared Function UpdateOnly(Of T, TKey)(obj As T, Optional onlyFields As Linq.Expressions.Expression(Of Func(Of T, TKey)) = Nothing, Optional where As Linq.Expressions.Expression(Of Func(Of T, Boolean)) = Nothing) As Integer
        Using dbOrmLite = DBFactory.OpenDbConnection()
            Return dbOrmLite.UpdateOnly(obj, onlyFields, where)
        End Using
    End Function

    ''' <summary>
    ''' Inserts all given objects over one connection, in array order.
    ''' </summary>
    Public Shared Sub Insert(Of T As New)(ParamArray objs As T())
        Using dbOrmLite = DBFactory.OpenDbConnection()
            dbOrmLite.Insert(objs)
        End Using
    End Sub

    ''' <summary>
    ''' Returns the same instance it was given, after OrmLite has inserted or updated it.
    ''' </summary>
    Public Shared Function Save(Of T As New)(obj As T) As T
        Using dbOrmLite = DBFactory.OpenDbConnection()
            dbOrmLite.Save(obj)
            Return obj
        End Using
    End Function

    ''' <summary>
    ''' Overload for status-tracked records that passes a user name along with the object to the
    ''' Save call that accepts one.
    ''' </summary>
    Public Shared Function Save(obj As OrmBaseWithStatus, user As String) As OrmBaseWithStatus
        Using db = DBFactory.OpenDbConnection()
            db.Save(obj, user)
            Return obj
        End Using
    End Function

    Public Shared Sub SaveAll(obj As IEnumerable(Of OrmBaseWithStatus), user As String)
        Using db = DBFactory.OpenDbConnection()
            db.SaveAll(obj, user)
        End Using
    End Sub

    ''' <summary>
    ''' Saves every item in one transaction and reports the outcome as a Boolean: True after commit,
    ''' False after any exception, which is caught and not rethrown.
    ''' </summary>
    Public Shared Function SaveAllWithTransaction(obj As IEnumerable(Of OrmBaseWithStatus), user As String) As Boolean
        Using db = DBFactory.OpenDbConnection(), tran = db.OpenTransaction()
            ' On a rollback, items that were new get Id 0 back, so a retry inserts them again.
            Dim novos = obj.Where(Function(o) o.Id = 0).ToList()
            Try
                ' Items are saved in enumeration order, and the first failure skips the rest and
                ' jumps to the rollback.
                For Each itm In obj
                    db.Save(itm, user)
                Next
                ' Commit runs only after every Save has succeeded, so either all rows persist or
                ' none do.
                tran.Commit()
                Return True
            Catch ex As Exception
                tran.Rollback()
                novos.ForEach(Sub(o) o.Id = 0)
                Return False
            End Try
        End Using
    End Function
#End Region
End Class
End Namespace
