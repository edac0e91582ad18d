' Gives shared entry points to SubSonic's query builders (select, insert, update, delete and
' inline queries), all bound to one named data provider. Each method passes straight to the
' Repository property, which code can replace with its own ISubSonicRepository.
#Region " Namespaces Usados "
Imports System
Imports System.Data
Imports SubSonic
#End Region
Namespace LorroTix.DALPESSOAL
Public Class DB

    ''' <summary>
    ''' Private, so DB cannot be created from outside and is used through its shared members.
    ''' </summary>
    Private Sub New()

    End Sub

#Region " Implementação Interface ISubSonicRepository "
    Private Shared _repository As ISubSonicRepository

    Public Shared _provider As DataProvider = DataService.Providers("SubSonicProviderGalmelioPessoal")

    Public Shared Property Repository() As ISubSonicRepository
        Get
            ' Until a repository is assigned, each read builds a new SubSonicRepository over
            ' _provider and does not store it. Assigning Nothing returns to that behaviour.
            If _repository Is Nothing Then
                Return New SubSonicRepository(_provider)
            End If
            Return _repository
        End Get

        Set(ByVal value As ISubSonicRepository)
            _repository = value
        End Set
    End Property

    Public Shared Function SelectAllColumnsFrom(Of T As {New, RecordBase(Of T)})() As [Select]

        Return Repository.SelectAllColumnsFrom(Of T)()
    End Function

    Public Shared Function [Select]() As [Select]
        Return Repository.Select()
    End Function

    Public Shared Function [Select](ByVal ParamArray columns() As String) As [Select]
        Return Repository.Select(columns)
    End Function

    Public Shared Function [Select](ByVal ParamArray aggregates() As Aggregate) As [Select]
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
#End Region

End Class
End Namespace
