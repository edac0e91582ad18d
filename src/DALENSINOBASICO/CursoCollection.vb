' Filters the collection in place by its Where conditions, reading each condition's column as a
' public instance property of each Curso. Only Equals comparisons remove items; other comparison
' types keep them.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
'''  Strongly-typed collection for the Curso class.
''' </summary>
<Serializable()> _
Public Class CursoCollection
    Inherits ActiveList(Of Curso, CursoCollection)
    
    Public Sub New()
    End Sub
    
    Public Function Filter() As CursoCollection
        ' Walking backwards keeps the indices still to be visited valid after a removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Curso = Me(i)
            For Each test As SubSonic.Where In wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case test.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals treats two Nothing values as equal, so such items
                            ' stay.
                            If Not Object.Equals(val, test.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once removed, the item's remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        ' The same instance is returned, now holding only the matching items.
        Return Me
    End Function
    
End Class
End Namespace
