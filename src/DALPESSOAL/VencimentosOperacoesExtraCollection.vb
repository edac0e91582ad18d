' Defines the list type for VencimentosOperacoesExtra records, with a Filter that prunes the
' loaded items in place against the list's where clauses, using reflection.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosOperacoesExtra class.
''' </summary>
<Serializable()> _
Public Class VencimentosOperacoesExtraCollection
    Inherits ActiveList(Of VencimentosOperacoesExtra, VencimentosOperacoesExtraCollection)
    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    Public Function Filter() As VencimentosOperacoesExtraCollection
        ' Uses the same logic as the VencimentosIsencaoHorario collection: a backward walk so
        ' removals do not shift unvisited items, and removal on the first failed Equals condition.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosOperacoesExtra = Me(i)
            For Each wt As Where In Me.wheres
                Dim found As Boolean = False
                ' The where column name must match a property, ignoring case; otherwise propInfo
                ' is Nothing and CanRead throws.
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case wt.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wt.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class
End Namespace
