' Filters the list in place, dropping each Remun1 record whose property values fail the Equals
' conditions held in wheres.
Imports SubSonic

Namespace LorroTix.DALVENC
<Serializable()>
Public Class Remun1Collection
    Inherits ActiveList(Of Remun1, Remun1Collection)
    Public Sub New()
    End Sub

    Public Function Filter() As Remun1Collection
        ' Walking from the end keeps unvisited indexes stable while Remove shrinks the list.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Remun1 = Me(i)
            Dim remove As Boolean
            Dim r As Where
            For Each r In wheres
                remove = False
                ' The property is looked up by the condition's column name, ignoring case.
                Dim colValue As System.Reflection.PropertyInfo = item.GetType.GetProperty(r.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim valueOfColumn As Object = colValue.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item; other comparisons keep it.
                    Select Case r.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(valueOfColumn, r.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, so later conditions are skipped.
                    Exit For
                End If
            Next

        Next
        ' Returns this same, already trimmed instance.
        Return Me
    End Function

End Class
End Namespace
