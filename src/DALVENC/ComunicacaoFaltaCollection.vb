' Adds an in-memory Filter to the strongly typed ComunicacaoFalta list, narrowing items already
' loaded by the collection's where conditions.
Imports SubSonic

Namespace LorroTix.DALVENC


    ''' <summary>
    ''' Strongly-typed collection for the ComunicacaoFalta class.
    ''' </summary>
    <Serializable()> _
    Public Class ComunicacaoFaltaCollection
        Inherits ActiveList(Of ComunicacaoFalta, ComunicacaoFaltaCollection)

        Public Function Filter() As ComunicacaoFaltaCollection
            ' Walks backwards so removing an item does not shift the indices still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ComunicacaoFalta = Me(i)
                For Each Where As Where In Me.wheres
                    Dim isMatch As Boolean = False


                    ' Each condition's column name is matched to a public instance property of the
                    ' item, ignoring case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim columnValue As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions are evaluated; any other comparison leaves
                        ' isMatch False and keeps the item.
                        Select Case Where.Comparison


                            Case SubSonic.Comparison.Equals
                                ' isMatch here means the value differs, so an Equals condition
                                ' keeps only items whose property equals the parameter value.
                                If Not Object.Equals(columnValue, Where.ParameterValue) Then
                                    isMatch = True
                                End If


                        End Select
                    End If


                    ' One failing condition removes the item, so conditions combine as AND; Exit
                    ' For stops checking further conditions once the item is gone.
                    If isMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next

            ' Returns the same list, now narrowed in place.
            Return Me
        End Function

    End Class

End Namespace
