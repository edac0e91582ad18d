' Holds one locality with its key, code, name and two tariffs, TarifaMenor12 and
' TarifaMaiorIgual12, all settable after construction.
Namespace LorroTix.DALSASE
Public Class Localidade_view

    Private _Pk_Localidade As Integer

    Private _Codigo As Integer

    Private _Localidade As String

    ''' <summary>
    ''' The tariffs use Decimal, so amounts such as 0.10 are stored exactly. This differs from the
    ''' Double amounts in Factura and SenhaPassCarreiraPublica_View.
    ''' </summary>
    Private _TarifaMenor12 As Decimal

    Private _TarifaMaiorIgual12 As Decimal


    Public Property Pk_Localidade As Integer
        Get
            Return _Pk_Localidade
        End Get
        Set(value As Integer)
            _Pk_Localidade = value
        End Set
    End Property

    Public Property Codigo As Integer
        Get
            Return _Codigo
        End Get
        Set(value As Integer)
            _Codigo = value
        End Set
    End Property

    Public Property Localidade As String
        Get
            Return _Localidade
        End Get
        Set(value As String)
            _Localidade = value
        End Set
    End Property

    Public Property TarifaMenor12 As Decimal
        Get
            Return _TarifaMenor12
        End Get
        Set(value As Decimal)
            _TarifaMenor12 = value
        End Set
    End Property

    Public Property TarifaMaiorIgual12 As Decimal
        Get
            Return _TarifaMaiorIgual12
        End Get
        Set(value As Decimal)
            _TarifaMaiorIgual12 = value
        End Set
    End Property


    ''' <summary>
    ''' The order is key, code, name, then the two tariffs in field order. Both tariffs are Decimal,
    ''' so passing them swapped still compiles.
    ''' </summary>
    Public Sub New(pkLocalidade As Integer, Codigo As Integer, Localidade As String, TarifaMenor12 As Decimal, TarifaMaiorIgual12 As Decimal)
        _Pk_Localidade = pkLocalidade
        _Codigo = Codigo
        _Localidade = Localidade
        _TarifaMenor12 = TarifaMenor12
        _TarifaMaiorIgual12 = TarifaMaiorIgual12
    End Sub

End Class
End Namespace
