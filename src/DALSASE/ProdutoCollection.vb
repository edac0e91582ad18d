' Narrows a collection of Produto rows in place by its stored where conditions, matching each
' condition's column to a readable property and keeping only rows whose value equals the
' condition's value.
Imports System
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the Produto class.
''' </summary>
<Serializable()> _
Public Class ProdutoCollection
    Inherits ActiveList(Of Produto, ProdutoCollection)

    Public Function Filter() As ProdutoCollection
        ' Walks backward so removing the current item doesn't shift the items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Produto = Me(i)
            For Each Where As Where In Me.wheres
                Dim removeItem As Boolean = False
                ' ColumnName is looked up as a property name, ignoring case.
                Dim piInfo As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If piInfo.CanRead Then
                    Dim val As Object = piInfo.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item; any other comparison leaves it in
                    ' place.
                    Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If

                If removeItem Then
                    Me.Remove(item)
                    ' Stops checking the remaining conditions once the item has been removed.
                    Exit For
                End If
            Next
        Next
        ' Returns this same instance, now filtered, rather than a new collection.
        Return Me
    End Function

End Class
End Namespace
