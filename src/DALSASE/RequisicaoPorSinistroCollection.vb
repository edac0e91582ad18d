' Adds an in-memory Filter to the partial RequisicaoPorSinistroCollection that drops loaded items
' failing its stored Where conditions.
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the RequisicaoPorSinistro class.
''' </summary>
<System.Serializable()> _
Partial Public Class RequisicaoPorSinistroCollection
    Inherits ActiveList(Of RequisicaoPorSinistro, RequisicaoPorSinistroCollection)
    ''' <summary>
    ''' Changes this collection in place and returns the same instance. An item is removed as soon
    ''' as one condition fails, so every condition must hold. Only Comparison.Equals can remove an
    ''' item.
    ''' </summary>
    Public Function Filter() As RequisicaoPorSinistroCollection
        ' Walks backward so that removing item i leaves the lower, unvisited indices unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RequisicaoPorSinistro = Me(i)
            For Each wh As Where In Me.wheres
                Dim removeItem As Boolean = False

                ' The lookup is case-sensitive, so the column name must match the property name
                ' exactly.
                Dim colValue As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(wh.ColumnName)
                If colValue.CanRead Then
                    Dim val As Object = colValue.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                removeItem = True
                            End If
                            Exit Select
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
