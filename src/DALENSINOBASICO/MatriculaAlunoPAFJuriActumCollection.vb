' Holds a list of MatriculaAlunoPAFJuriActum records and can prune that list in memory against its
' where conditions.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class MatriculaAlunoPAFJuriActumCollection
    Inherits ActiveList(Of MatriculaAlunoPAFJuriActum, MatriculaAlunoPAFJuriActumCollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Walks the list from the end so that Remove does not shift items that have not been visited
    ''' yet. Each condition's ColumnName is matched to a property by reflection, and only Equals
    ''' conditions are tested. An item is removed at its first mismatch, and the same collection is
    ''' returned.
    ''' </summary>
    Public Function Filter() As MatriculaAlunoPAFJuriActumCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As MatriculaAlunoPAFJuriActum = Me(i)
            For Each col As Where In wheres
                
                Dim remove As Boolean = False
                Dim property_ As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                
                If property_.CanRead Then
                       
                       Dim value As Object = property_.GetValue( item, Nothing )
                       
                    Select Case col.Comparison
                        Case Comparison.Equals
                            Dim parameterValue = col.ParameterValue
                            
                            ' Object.Equals compares boxed values, including their types, so an
                            ' Integer 5 does not equal a Long 5.
                            If Object.Equals(value, parameterValue) Then
                            Else
                            
                                remove = True
                            End If
                    End Select
                End If
                
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
