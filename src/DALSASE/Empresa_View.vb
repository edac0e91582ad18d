' Pairs a company name with its integer key as a simple settable record.
Namespace LorroTix.DALSASE
Public Class Empresa_View
    Private _Nome As String
    Private _ID As Integer
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    Public Property Nome As String
        Get
            Return _Nome
        End Get
        Set(value As String)
            _Nome = value
        End Set
    End Property

    ''' <summary>
    ''' The name comes before the id here, the reverse of the property order.
    ''' </summary>
    Sub New(empresas As String, id As Integer)
        _Nome = empresas
        _ID = id
    End Sub
End Class
End Namespace
