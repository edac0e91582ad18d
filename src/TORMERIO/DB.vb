Imports SubSonic

Namespace LorroTix.TORMERIO
''' <summary>
''' Static SubSonic query facade over the Ident provider, like the DB class of the other DAL folders.
''' </summary>
Public Class DB
    ''' <summary>
    ''' This stays Nothing until a caller assigns Repository, which lets another ISubSonicRepository
    ''' replace the default.
    ''' </summary>
    Private Shared _repository As ISubSonicRepository
    ''' <summary>
    ''' Resolved once, when DB is first used. It names the same provider that every record class
    ''' registers its schema with.
    ''' </summary>
    Public Shared _provider As DataProvider = DataService.Providers("SubSonicProviderIdentificacao")
    Private Sub New()
    End Sub

    Public Shared Property Repository() As ISubSonicRepository
        Get
            ' When no repository is assigned, each read builds a new SubSonicRepository over
            ' _provider and does not cache it. Every method below therefore works on a fresh
            ' instance.
            If _repository Is Nothing Then
                Return New SubSonicRepository(_provider)
            End If
            Return _repository
        End Get
        Set
            _repository = value
        End Set
    End Property

    ''' <summary>
    ''' This typed helper gets its table from T. The Select, Insert and Delete builders below leave
    ''' the table to be named on the query they return.
    ''' </summary>
    Public Shared Function SelectAllColumnsFrom(Of T As {New, RecordBase(Of T)})() As [Select]
        Return Repository.SelectAllColumnsFrom(Of T)()
    End Function

    Public Shared Function [Select]() As [Select]
        Return Repository.Select()
    End Function

    ''' <summary>
    ''' ParamArray lets callers pass column names inline, e.g. Select("NOME", "FAX"). The overload
    ''' that takes Aggregate values is chosen when the arguments are aggregates.
    ''' </summary>
    Public Shared Function [Select](ByVal ParamArray columns As String()) As [Select]
        Return Repository.Select(columns)
    End Function

    Public Shared Function [Select](ByVal ParamArray aggregates As SubSonic.Aggregate()) As [Select]
        Return Repository.Select(aggregates)
    End Function

    Public Shared Function Update(Of T As {New, RecordBase(Of T)})() As Update
        Return Repository.Update(Of T)()
    End Function

    Public Shared Function Insert() As Insert
        Return Repository.Insert()
    End Function

    Public Shared Function Delete() As Delete
        Return Repository.Delete()
    End Function

    Public Shared Function Query() As InlineQuery
        Return Repository.Query()
    End Function

End Class
End Namespace
