' Holds a school as an integer Id and a Nome string; the only constructor requires both, and the
' properties then let either change with no checks.
Imports System.ComponentModel.DataAnnotations
Namespace LorroTix.DALSASE
Public Class Escola
    Dim _Id As Integer
    Dim _Nome As String


    Property Id As Integer
        Get
            Return _Id
        End Get

        Set(value As Integer)
            _Id = value
        End Set
    End Property
    Property Nome As String
        Get
            Return _Nome
        End Get
        Set(value As String)
            _Nome = value
        End Set
    End Property

    Sub New(Id As Integer, Nome As String)
        _Id = Id
        _Nome = Nome

    End Sub

End Class
End Namespace
