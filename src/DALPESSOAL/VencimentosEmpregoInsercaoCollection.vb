' Removes, in place, every item whose properties fail an equality condition in the collection's
' stored where list, then returns the same instance.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosEmpregoInsercao class.
''' </summary>
<Serializable()> _
Public Class VencimentosEmpregoInsercaoCollection
    Inherits ActiveList(Of VencimentosEmpregoInsercao, VencimentosEmpregoInsercaoCollection)
    Public Function Filter() As VencimentosEmpregoInsercaoCollection
        ' Counting down keeps removals from shifting indices still to visit.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosEmpregoInsercao = Me(i)
            For Each colvalue As SubSonic.Where In Me.wheres
                Dim remove as Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(colvalue.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item,nothing)
                    ' Only Equals conditions can remove an item; other comparisons keep it.
                    Select Case colvalue.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Boxed values must match in type too, so Integer 5 against Long 5
                            ' removes the item.
                            If Not Object.Equals(val, colvalue.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition suffices, so the rest are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class
End Namespace
