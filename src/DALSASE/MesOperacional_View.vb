' Holds one operational month: key, day count, month, year and an active flag. An instance can be
' built complete through the five-argument constructor, or empty through the parameterless one and
' filled through the setters.
Namespace LorroTix.DALSASE
Public Class MesOperacional_View
    Private _Pk_MesOperacional As Integer

    Private _NDias As Integer

    Private _Mes As Integer

    Private _Ano As Integer

    Private _Activo As Boolean

    Public Property Pk_MesOperacional As Integer
        Get
            Return _Pk_MesOperacional
        End Get
        Set(value As Integer)
            _Pk_MesOperacional = value
        End Set
    End Property

    Public Property NDias As Integer
        Get
            Return _NDias
        End Get
        Set(value As Integer)
            _NDias = value
        End Set
    End Property

    Public Property Mes As Integer
        Get
            Return _Mes
        End Get
        Set(value As Integer)
            _Mes = value
        End Set
    End Property

    Public Property Ano As Integer
        Get
            Return _Ano
        End Get
        Set(value As Integer)
            _Ano = value
        End Set
    End Property

    Public Property Activo As Boolean
        Get
            Return _Activo
        End Get
        Set(value As Boolean)
            _Activo = value
        End Set
    End Property


    ''' <summary>
    ''' The parameter Ndias fills _NDias. Month and year are plain integers with no range check, so
    ''' a Mes of 13 is stored as given.
    ''' </summary>
    Public Sub New(Pk_MesOperacional As Integer, Ndias As Integer, Mes As Integer, Ano As Integer, Activo As Boolean)
        _Pk_MesOperacional = Pk_MesOperacional
        _NDias = Ndias
        _Mes = Mes
        _Ano = Ano
        _Activo = Activo
    End Sub

    ''' <summary>
    ''' Leaves every field at its default. An instance built this way has Pk_MesOperacional, NDias,
    ''' Mes and Ano of 0 and Activo False until the setters are called.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
End Namespace
