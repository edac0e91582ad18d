Imports SubSonic
Imports InovarMais.Core.Extensions

Namespace LorroTix.Utils
Public Class UtilService

    ''' <summary>
    ''' Splits into consecutive chunks of count items, keeping order. For example, 4500 items with
    ''' count 2000 give chunks of 2000, 2000 and 500. Empty input gives an empty list. count must be
    ''' positive.
    ''' </summary>
    Public Shared Function GetSplittedList(Of T)(list As IEnumerable(Of T), Optional count As Integer = 2000) As List(Of List(Of T))

        Dim lista As List(Of T) = list.ToList()
        Dim result As New List(Of List(Of T))

        For idx = 0 To lista.Count - 1 Step count
            Dim itCount = {count, lista.Count - idx}.Min()
            result.Add(lista.GetRange(idx, itCount))
        Next

        Return result
    End Function

    ''' <summary>
    ''' <para>Serve para garantir que os dados introduzidos na coluna AppUser respeitam o limite das 50 características</para>
    ''' <para>Método criado com o intuito de ser retirado da SubSonic</para>
    ''' </summary>
    Public Shared Function BuildBySubSonic(user As String, ip As String, Optional length As Integer = 50) As String
        ' Leaves room for the IP and a space. With length 50 and an 8-character IP, the user keeps
        ' 40 characters. Max keeps Left from getting a negative length.
        Dim u = Left(user, {0, length - ip.Length - 2}.Max())
        Dim i = Left(ip, length)

        Return "{0} {1}".FormatWith(u, i)
    End Function


    ''' <summary>
    ''' <para>Converte uma string hh:mm(:ss) numa variável TimeSpan</para>
    ''' <para>Não está implementado entrar com dias</para>
    ''' </summary>
    Public Shared Function ToTimeSpan(hora As String) As TimeSpan
        ' Only hours and minutes are read, so "08:30:15" gives 8h30m. Parts that are not numeric
        ' count as zero.
        Dim partes = hora.Split(New Char() {":"c})

        Dim resultado As New TimeSpan

        If partes.Length > 0 AndAlso IsNumeric(partes(0)) Then resultado = resultado.Add(New TimeSpan(partes(0), 0, 0))
        If partes.Length > 1 AndAlso IsNumeric(partes(1)) Then resultado = resultado.Add(New TimeSpan(0, partes(1), 0))

        Return resultado
    End Function

End Class
End Namespace
