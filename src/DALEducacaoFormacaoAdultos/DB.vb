Imports SubSonic

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' This is a static facade over ISubSonicRepository. Every query builder here goes through
''' Repository, so assigning a different repository redirects all of them.
''' </summary>
Public Class DB
    Private Shared _repository As ISubSonicRepository
    ''' <summary>
    ''' The provider is resolved once, when the class is first used. Later configuration changes to
    ''' "SubSonicProviderEFA" are not seen.
    ''' </summary>
    Public Shared _provider As DataProvider = DataService.Providers("SubSonicProviderEFA")
    ''' <summary>
    ''' The private constructor keeps callers from creating instances; only the shared members are
    ''' meant to be used.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Property Repository() As ISubSonicRepository
        Get

            ' Until a repository is assigned, each read builds a new SubSonicRepository on
            ' _provider and never stores it.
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
    ''' Restricting T to RecordBase(Of T) lets the repository read the table schema from the record
    ''' type.
    ''' </summary>
    Public Shared Function SelectAllColumnsFrom(Of T As {New, RecordBase(Of T)})() As [Select]
        Return Repository.SelectAllColumnsFrom(Of T)()
    End Function


    ''' <summary>
    ''' Query against a table - easier than writing out the SqlQuery directly
    ''' </summary>
    Public Shared Function [Select]() As [Select]
        Return Repository.Select()
    End Function

    ''' <summary>
    ''' Query against a table - easier than writing out the SqlQuery directly
    ''' </summary>
    ''' <param name="columns">Columns to Select</param>
    Public Shared Function [Select](ByVal ParamArray columns As String()) As [Select]
        Return Repository.Select(columns)
    End Function

    ''' <summary>
    ''' This overload takes aggregates rather than column names, so a Select can compute sums or
    ''' counts instead of listing columns.
    ''' </summary>
    Public Shared Function [Select](ByVal ParamArray aggregates As SubSonic.Aggregate()) As [Select]
        Return Repository.Select(aggregates)
    End Function

    ''' <summary>
    ''' Create an Update Query
    ''' </summary>
    ''' <returns>SubSonic.Update object</returns>
    Public Shared Function Update(Of T As {New, RecordBase(Of T)})() As Update
        Return Repository.Update(Of T)()
    End Function

    ''' <summary>
    ''' Create a new Insert Query
    ''' </summary>
    ''' <returns>SubSonic.Insert object</returns>
    Public Shared Function Insert() As Insert
        Return Repository.Insert()
    End Function

    ''' <summary>
    ''' Create a new Delete Query
    ''' </summary>
    ''' <returns>SubSonic.Delete object</returns>
    Public Shared Function Delete() As Delete
        Return Repository.Delete()
    End Function


    ''' <summary>
    ''' Creates a new InlineQuery
    ''' </summary>
    ''' <returns>SubSonic.InlineQuery object</returns>
    Public Shared Function Query() As InlineQuery
        Return Repository.Query()
    End Function

End Class
End Namespace
