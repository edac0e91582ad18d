' A settings record with a Double and two flags, where the constructor sets ContaMoral to True and
' Gravado to False.
Namespace LorroTix.DataStructRegular

Public Class ConfigTurmaEstatistica

    Public Property MediaMerito As Double
    Public Property ContaMoral As Boolean
    Public Property Gravado As Boolean

    Public Sub New()
        ContaMoral = True
        Gravado = False
    End Sub

    Public Property LastChanged As Date
    Public Property LastChangedBy As String

End Class

End Namespace
