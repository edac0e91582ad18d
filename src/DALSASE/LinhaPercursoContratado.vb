' Holds one contracted-route line as a settable record: id, number, circuit type, route, capacity,
' vehicle type and company. Type and company are display text only, with no keys. Values come in
' through the constructor, and each property reads or replaces its field without checks.
Namespace LorroTix.DALSASE
Public Class LinhaPercursoContratado
    Private _Id As Integer

    Private _Numero As Integer

    Private _TipoCircuito As String

    Private _Percurso As String

    Private _Lotacao As Integer

    Private _TipoVeiculo As String

    Private _Empresa As String
    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            _Id = value
        End Set
    End Property

    Public Property Numero As Integer
        Get
            Return _Numero
        End Get
        Set(value As Integer)
            _Numero = value
        End Set
    End Property

    Public Property TipoCircuito As String
        Get
            Return _TipoCircuito
        End Get
        Set(value As String)
            _TipoCircuito = value
        End Set
    End Property

    Public Property Percurso As String
        Get
            Return _Percurso
        End Get
        Set(value As String)
            _Percurso = value
        End Set
    End Property

    Public Property Empresa As String
        Get
            Return _Empresa
        End Get
        Set(value As String)
            _Empresa = value
        End Set
    End Property

    Public Property Lotacao As Integer
        Get
            Return _Lotacao
        End Get
        Set(value As Integer)
            _Lotacao = value
        End Set
    End Property

    Public Property TipoVeiculo As String
        Get
            Return _TipoVeiculo
        End Get
        Set(value As String)
            _TipoVeiculo = value
        End Set
    End Property

    ''' <summary>
    ''' Here lotacao comes before tipoveiculo, the opposite of Circuito_View's constructor. Code
    ''' that builds both types must watch the argument order, because the mismatched positions
    ''' differ in type and would fail to compile only if Option Strict is on.
    ''' </summary>
    Sub New(id As Integer, numero As Integer, tipocircuito As String, percurso As String, lotacao As Integer, tipoveiculo As String, empresa As String)
        _Id = id
        _Numero = numero
        _TipoCircuito = tipocircuito
        _Percurso = percurso
        _Lotacao = lotacao
        _TipoVeiculo = tipoveiculo
        _Empresa = empresa
    End Sub

End Class
End Namespace
