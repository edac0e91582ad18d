' Holds a SubSonic-backed list of Escalo records that can prune itself in place against the
' collection's wheres conditions. Filter walks the list backwards and reads each condition's named
' property by reflection. It removes any item whose value fails an Equals comparison; other
' comparison kinds leave items in place.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()> _
Public Class EscaloCollection
    Inherits ActiveList(Of Escalo, EscaloCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As EscaloCollection
        ' Going from the end keeps the indexes of unvisited items valid while Remove shrinks the
        ' list.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Escalo = Me(i)
            For Each col As Where In wheres
                Dim remove As Boolean = False

                'Use reflection to get the property of the object
                Dim testPropInfo As Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If testPropInfo.CanRead Then
                    Dim val As Object = testPropInfo.GetValue(item, Nothing)

                    Select Case col.Comparison

                        Case Comparison.Equals
                            ' Object.Equals treats two Nothing values as equal, so a null property
                            ' matches a null parameter.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If

                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' Once an item is removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns this same mutated instance, not a filtered copy.
        Return Me
    End Function

End Class
End Namespace
