' Filters a list of DescritoresPorPlanificacaoDiarium records in place. For each Where in the
' inherited wheres list, it reads the property named by the condition through reflection and
' removes the item when that value differs. It then returns the same list.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

	<Serializable()> _
Public Class DescritoresPorPlanificacaoDiariumCollection
        Inherits SubSonic.ActiveList(Of DescritoresPorPlanificacaoDiarium, DescritoresPorPlanificacaoDiariumCollection)
      
        Public Sub New()		
        End Sub
        
        Public Function Filter() As DescritoresPorPlanificacaoDiariumCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DescritoresPorPlanificacaoDiarium = Me(i)
                
                For Each where As SubSonic.Where In wheres
                    Dim toRemove As Boolean = False
                    ' With default binding the lookup is case-sensitive, so where.ColumnName must
                    ' match the property name exactly, unlike the DescritorMetaDium filter.
                    Dim test As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName)
                    
                    If test.CanRead Then
                        Dim val As Object = test.GetValue(item, Nothing)
                        Select Case where.Comparison
                            ' Only Equals comparisons can mark an item for removal; any other
                            ' comparison leaves it in the list.
                            Case Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    toRemove = True
                                End If
                        End Select
                    End If
                    
                    If toRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
