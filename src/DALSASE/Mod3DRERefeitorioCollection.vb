' Holds Mod3DRERefeitorio records in a SubSonic ActiveList and filters them in memory. Filter
' removes each item whose property, found by reflection from a stored Where's column name, is not
' equal to that Where's value.
Imports SubSonic

Namespace LorroTix.DALSASE
'''<summary>
''' A strongly-typed collection of Mod3DRERefeitorio instances.
'''</summary>
<Serializable()> _
Public Class Mod3DRERefeitorioCollection
    Inherits SubSonic.ActiveList(Of Mod3DRERefeitorio, Mod3DRERefeitorioCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As Mod3DRERefeitorioCollection
        ' Walks from the last index down, so removing an item never shifts the positions still to
        ' be visited.
        Dim i As Integer = Me.Count - 1
        Do While i >= 0
            Dim item As Mod3DRERefeitorio = Me(i)
            
            For Each Where As Where In wheres
                Dim bRemove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals comparisons can remove an item; any other comparison keeps it.
                    Select case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                bRemove = True
                            End If
                    End Select
                End If
                If bRemove Then
                    Me.Remove(item)
                    ' Once an item is removed, its remaining Where checks are skipped.
                    Exit For
                End If
            Next
            i -= 1
        Loop
        ' The filtered list is this same instance, changed in place.
        Return Me
    End Function
End Class
End Namespace
