' A list of Freguesias_Misi records that can narrow its loaded items in memory. Filter removes
' each item whose public property, found by name while ignoring case, differs under Object.Equals
' from an Equals condition in wheres.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALMISI
''' <summary>
''' Strongly-typed collection for the Freguesias_Misi class.
''' </summary>
<Serializable()> _
Public Class Freguesias_MisiCollection
    Inherits ActiveList(Of Freguesias_Misi, Freguesias_MisiCollection)


    Public Function Filter() As Freguesias_MisiCollection
        ' The index counts down so that removals never skip an item.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Freguesias_Misi = Me(i)
            For Each wt As SubSonic.Where In wheres
                Dim shouldRemove As Boolean = False

                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wt.Comparison
                        Case Comparison.Equals
                            ' The types must match: an Integer 3 against a Long 3 counts as
                            ' unequal and removes the item.
                            If Not Object.Equals(val, wt.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
