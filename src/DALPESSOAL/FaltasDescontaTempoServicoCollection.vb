' Provides a SubSonic collection of FaltasDescontaTempoServico records, with Filter removing, in
' place and in reverse order, each loaded item whose property fails an Equals condition in wheres.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
'''<summary>
''' Strongly-typed collection for the FaltasDescontaTempoServico class.
'''</summary>
<Serializable()> _
Public Class FaltasDescontaTempoServicoCollection
    Inherits ActiveList(Of FaltasDescontaTempoServico, FaltasDescontaTempoServicoCollection)
    Public Sub New()
         
    End Sub
    Public Function Filter() As FaltasDescontaTempoServicoCollection
        For i as Integer = Me.Count - 1 To 0 Step -1
            Dim item As FaltasDescontaTempoServico = Me(i)
            For Each col as SubSonic.Where In wheres
                Dim removeItem as Boolean = False
                ' The property name is matched to the column name without regard to case.
                Dim val as System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                if (val.CanRead)
                    Dim testVal as Object = val.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals also compares types, so a boxed Int32 never equals a
                            ' boxed Int64 of the same number.
                            if (Not Object.Equals(testVal, col.ParameterValue))
                                removeItem = true
                            End If
                    End Select
                End If
                if (removeItem)
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class
End Namespace
