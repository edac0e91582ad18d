' Holds a list of DescontosIRSSuplementar records loaded through SubSonic and can trim that list
' in memory against its where conditions.
Imports SubSonic

Namespace LorroTix.DALVENC
<System.Serializable()> _
Public Class DescontosIRSSuplementarCollection
    Inherits ActiveList(Of DescontosIRSSuplementar, DescontosIRSSuplementarCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, any item whose property, found by column name ignoring case, is not equal
    ''' to an Equals condition's value; other comparison kinds never remove. The loop runs backwards
    ''' so removals don't shift unvisited items, and the same list is returned.
    ''' </summary>
    Public Function Filter() As DescontosIRSSuplementarCollection

        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DescontosIRSSuplementar = Me(i)
            For Each whereItem As Where In wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, whereItem.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
