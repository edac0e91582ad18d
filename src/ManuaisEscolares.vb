Namespace ManuaisEscolares

    ''' <summary>
    ''' A textbook as kept in JSON in the Manuais column of M_Manual.
    ''' </summary>
    Public Class Manual
        Public Property Titulo As String
        Public Property ISBN As String
        Public Property Editora As String
        Public Property Autores As String
        Public Property Preco As Decimal
    End Class

End Namespace
