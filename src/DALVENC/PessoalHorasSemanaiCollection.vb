' Keeps PessoalHorasSemanai records and trims the list in place by its where-conditions.
Imports SubSonic

Namespace LorroTix.DALVENC
''' <summary>
''' Collection of PessoalHorasSemanai
''' </summary>
<Serializable()> _
Public Class PessoalHorasSemanaiCollection
    Inherits ActiveList(Of PessoalHorasSemanai, PessoalHorasSemanaiCollection)
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Removes each item failing any Equals condition and returns this same, changed collection.
    ''' </summary>
    Public Function Filter() As PessoalHorasSemanaiCollection
        ' Going backwards keeps unvisited indices valid after a removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PessoalHorasSemanai = Me(i)
            For Each wc As Where In wheres
                Dim remove As Boolean = False
                ' Case is ignored when matching the column name to a property.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wc.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Other comparison kinds never remove an item.
                    Select Case wc.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wc.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' A removed item needs no further condition checks.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
