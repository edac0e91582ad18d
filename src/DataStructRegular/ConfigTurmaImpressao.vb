' A settings record of three name strings, each paired with an on/off flag, plus a date flag and a
' last-change stamp.
Namespace LorroTix.DataStructRegular

    Public Class ConfigTurmaImpressao


        ''' <summary>
        ''' The initializers give a new instance empty strings rather than Nothing, and all four
        ''' flags start True.
        ''' </summary>
        Public Property Secretario As String = ""
        Public Property SecretarioAtivo As Boolean = True

        Public Property DT As String = ""
        Public Property DTAtivo As Boolean = True

        Public Property Diretor As String = ""
        Public Property DiretorAtivo As Boolean = True

        Public Property DataAtiva As Boolean = True

        Public Property LastChanged As Date
        Public Property LastChangedBy As String

    End Class
End Namespace
