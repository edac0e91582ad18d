' Holds one circuit as a plain in-memory record: its key, number, capacity, route text and vehicle
' type, plus both the display text and the numeric key for its circuit type and its company. Every
' value arrives through the constructor and can later be replaced through the matching property.
' No property checks or converts what it stores.
Namespace LorroTix.DALSASE
Public Class Circuito_View

    Private _PkCircuito As Integer

    Private _Numero As Integer

    Private _Lotacao As Integer

    Private _Percurso As String

    Private _TipoVeiculo As String

    Private _Fk_TipoCircuito As Integer

    ''' <summary>
    ''' The type's text is kept beside its key _Fk_TipoCircuito. Nothing in this class keeps the two
    ''' in step, so setting one property leaves the other unchanged.
    ''' </summary>
    Private _TipoCircuito As String

    ''' <summary>
    ''' The company name and its key _Fk_Empresa are stored separately and, like the circuit-type
    ''' pair, are never reconciled here.
    ''' </summary>
    Private _Empresa As String
    Private _Fk_Empresa As Integer

    Public Property PkCircuito As Integer
        Get
            Return _PkCircuito
        End Get
        Set(value As Integer)
            _PkCircuito = value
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

    Public Property Fk_TipoCircuito As Integer
        Get
            Return _Fk_TipoCircuito
        End Get
        Set(value As Integer)
            _Fk_TipoCircuito = value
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

    Public Property TipoVeiculo As String
        Get
            Return _TipoVeiculo
        End Get
        Set(value As String)
            _TipoVeiculo = value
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

    Public Property Empresa As String
        Get
            Return _Empresa
        End Get
        Set(value As String)
            _Empresa = value
        End Set
    End Property


    Public Property Fk_Empresa As Integer
        Get
            Return _Fk_Empresa
        End Get
        Set(value As Integer)
            _Fk_Empresa = value
        End Set
    End Property

    ''' <summary>
    ''' Arguments are positional and do not follow the property order. The type text comes third but
    ''' its key eighth, and TipoVeiculo precedes Lotacao. Swapping two String or two Integer
    ''' arguments still compiles and stores values in the wrong fields.
    ''' </summary>
    Sub New(PkCircuito As Integer, Numero As Integer, tipoCircuito As String, Percurso As String, TipoVeiculo As String, Lotacao As Integer, empresa As String, fkTipoCircuito As Integer, fkEmpresa As Integer)
        _PkCircuito = PkCircuito
        _Numero = Numero
        _TipoCircuito = tipoCircuito
        _Percurso = Percurso
        _TipoVeiculo = TipoVeiculo
        _Lotacao = Lotacao
        _Empresa = empresa
        _Fk_TipoCircuito = fkTipoCircuito
        _Fk_Empresa = fkEmpresa
    End Sub

End Class
End Namespace
