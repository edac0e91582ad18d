Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Static facade over ISubSonicRepository for the EnsinoBasico provider, as in the other DALs.
''' </summary>
Public Class DB
    ''' <summary>
    ''' Holds a repository only once one is assigned through the Repository setter. Until then the
    ''' getter builds a new one on each read.
    ''' </summary>
    Private Shared _repository As ISubSonicRepository
    ''' <summary>
    ''' Looked up by name from the configured provider collection when the class is first used.
    ''' Every repository the getter creates is bound to this provider.
    ''' </summary>
    Public Shared _provider As DataProvider = DataService.Providers("SubSonicProviderEnsinoBasico")

    Private Sub New()
    End Sub

    Public Shared Property Repository() As ISubSonicRepository
        Get
            If _repository Is Nothing Then
                ' The new repository is returned without being stored in _repository, so separate
                ' calls get separate instances until a value is assigned.
                Return New SubSonicRepository(_provider)
            End If
            Return _repository
        End Get
        Set
            _repository = value
        End Set
    End Property

    Public Shared Function [Select](ByVal ParamArray columns As String()) As [Select]
        Return Repository.Select(columns)
    End Function

    Public Shared Function Update(Of T As {New, RecordBase(Of T)})() As Update
        Return Repository.Update(Of T)()
    End Function

    Public Shared Function Delete() As Delete
        Return Repository.Delete()
    End Function

End Class
End Namespace
