' Static data-access helpers over OrmLite for one SQL Server database. Each method opens its own
' connection from the shared factory, makes one OrmLite call and disposes the connection when its
' Using block ends. Callers therefore need no setup and no call order, and nothing but the factory
' is shared between calls. Results come back as lists, counts or single values read before the
' connection closes.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Data
Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix

#Region "AlunosDataConnection"
Public Class AlunosDataConnection

    ''' <summary>
    ''' Created once, when the class is first used, from the connection string for
    ''' BdItem.BasedeDados with the SQL Server dialect; every method below opens a fresh connection
    ''' from it.
    ''' </summary>
    Public Shared DBFactory As New OrmLiteConnectionFactory(SQL.GetConnectionString(InovarMais.Core.[Shared].BdItem.BasedeDados), SqlServerDialect.Provider)

    Public Shared Function [Select](Of T)() As List(Of T)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Select(Of T)()
        End Using
    End Function

    Public Shared Function [Select](Of T)(ByVal filtro As System.Linq.Expressions.Expression(Of System.Func(Of T, Boolean))) As List(Of T)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' OrmLite turns filtro into a SQL WHERE clause, so the lambda should use only members
            ' and operators it can translate.
            Return db.Select(filtro)
        End Using
    End Function

    Public Shared Function GetByIDs(Of T)(ByVal ids As IEnumerable(Of Int32)) As List(Of T)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.GetByIds(Of T)(ids)
        End Using
    End Function

    Public Shared Function GetByID(Of T)(ByVal id As Int32) As T
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.GetById(Of T)(id)
        End Using
    End Function

    Public Shared Sub DeleteByIdParam(Of T As {New, Class})(ByVal id As Int32)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            db.DeleteByIdParam(Of T)(id)
        End Using
    End Sub

    Public Shared Function Any(Of T)(ByVal filtro As System.Linq.Expressions.Expression(Of System.Func(Of T, Boolean))) As Boolean
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            ' Existence is checked with a COUNT query compared with zero: a count of 3 gives True,
            ' a count of 0 gives False.
            Return db.Count(filtro) > 0
        End Using
    End Function

    Public Shared Function Any(Of T)() As Boolean
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Count(Of T)() > 0
        End Using
    End Function

    Public Shared Function Count(Of T)(ByVal filtro As System.Linq.Expressions.Expression(Of System.Func(Of T, Boolean))) As Long
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Count(filtro)
        End Using
    End Function

    Public Shared Function Count(Of T)() As Long
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.Count(Of T)()
        End Using
    End Function

    ''' <summary>
    ''' field picks the column or expression to read, and where limits the rows it is read from.
    ''' </summary>
    Public Shared Function GetScalar(Of T, TKey)(field As System.Linq.Expressions.Expression(Of Func(Of T, TKey)), where As System.Linq.Expressions.Expression(Of Func(Of T, Boolean))) As TKey
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.GetScalar(Of T, TKey)(field, where)
        End Using
    End Function

    Public Shared Function GetScalar(Of T, TKey)(field As System.Linq.Expressions.Expression(Of Func(Of T, TKey))) As TKey
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Return db.GetScalar(Of T, TKey)(field)
        End Using
    End Function

    ''' <summary>
    ''' The caller gets back the same instance it passed in, after db.Save has run on it with the
    ''' given user.
    ''' </summary>
    Public Shared Function Save(obj As OrmBaseWithStatus, user As String) As OrmBaseWithStatus
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            db.Save(obj, user)
            Return obj
        End Using
    End Function

End Class
#End Region

End Namespace
