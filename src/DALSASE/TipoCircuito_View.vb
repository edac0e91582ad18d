' Pairs a circuit-type name with its integer key as a simple settable record.
Namespace LorroTix.DALSASE
Public Class TipoCircuito_View

    Private _ID As Integer

    Private _NomeCircuito As String
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    Public Property NomeCircuito As String
        Get
            Return _NomeCircuito
        End Get
        Set(value As String)
            _NomeCircuito = value
        End Set
    End Property
    ''' <summary>
    ''' The name comes before the id here, the reverse of the property order, matching
    ''' Empresa_View's constructor.
    ''' </summary>
    Public Sub New(tipocircuito As String, id As Integer)
        _NomeCircuito = tipocircuito
        _ID = id
    End Sub

End Class
End Namespace
