' Declares the ActiveList collection for Requisitante, with an in-memory Filter over its stored
' Where conditions.
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the Requisitante class.
''' </summary>
<System.Serializable()> _
Public Class RequisitanteCollection
    Inherits ActiveList(Of Requisitante, RequisitanteCollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Removes in place each item whose property isn't Object.Equals to the parameter value of some
    ''' Where, then returns this same collection. The property is found by the Where's column name,
    ''' ignoring case. Only Comparison.Equals is tested; other comparisons keep the item.
    ''' </summary>
    Public Function Filter() As RequisitanteCollection
        ' Iterates from the end so that a Remove doesn't shift items not yet visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Requisitante = Me(i)
            For Each wh As Where In Me.wheres
                Dim removeItem As Boolean = False

                Dim colValue As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim val As Object = colValue.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares the boxed types, so an Integer 5 against
                            ' a Long 5 is unequal and the item is dropped.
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
