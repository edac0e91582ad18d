' Holds one injury-location entry: its key, its text and the integer code Cod_MISI, all settable.
Namespace LorroTix.DALSASE
Public Class LocalizacaoLesao_view

    Private _Id As Integer
    Private _LocalizacaoLesao As String
    Private _Cod_MISI As Integer

    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            _Id = value
        End Set
    End Property

    Public Property LocalizacaoLesao As String
        Get
            Return _LocalizacaoLesao
        End Get
        Set(value As String)
            _LocalizacaoLesao = value
        End Set
    End Property

    ''' <summary>
    ''' With no access modifier, this property defaults to Public like the others.
    ''' </summary>
    Property Cod_MISI As Integer
        Get
            Return _Cod_MISI
        End Get
        Set(value As Integer)
            _Cod_MISI = value
        End Set
    End Property

    Sub New(Id As Integer, LocalizacaoLesao As String, CodMISI As Integer)
        _Id = Id
        _LocalizacaoLesao = LocalizacaoLesao
        _Cod_MISI = CodMISI
    End Sub

End Class

End Namespace
