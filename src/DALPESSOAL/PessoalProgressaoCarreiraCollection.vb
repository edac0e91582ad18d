' Filters the collection in place against its inherited wheres list, dropping each item whose
' named property fails an Equals condition, and returns the same instance so calls can be chained.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the PessoalProgressaoCarreira class.
''' </summary>
<Serializable()> _
Public Class PessoalProgressaoCarreiraCollection
    Inherits ActiveList(Of PessoalProgressaoCarreira, PessoalProgressaoCarreiraCollection)
    Public Function Filter() as PessoalProgressaoCarreiraCollection
        ' Walk from the end so removing an item never shifts an index still to be visited.
        for i as Integer = me.count - 1 to 0 step -1
            Dim item as PessoalProgressaoCarreira = Me(i)
		 
            For Each where As SubSonic.Where In wheres
                Dim bRemove As Boolean = false
                Dim pi as System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions are enforced; any other comparison leaves the item in
                    ' place.
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals counts two Nothing values as equal.
                            if Not Object.Equals(val, where.ParameterValue) Then
                                bRemove = true
                            End If
                    End Select
                End If
                If bRemove Then
                    me.Remove(item)
                    ' Once an item is removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        return me
    End Function

End Class

End Namespace
