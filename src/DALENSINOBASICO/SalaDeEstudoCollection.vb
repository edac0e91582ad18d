' Typed SubSonic list of SalaDeEstudo records whose Filter method removes, in memory, every item
' that fails an Equals condition in its wheres list.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class SalaDeEstudoCollection
    Inherits ActiveList(Of SalaDeEstudo, SalaDeEstudoCollection)


    #Region ".ctors and Default Settings"
    Public Sub New()
    End Sub
    #End Region

    #Region "Public Methods"
    Public Function Filter() As SalaDeEstudoCollection
       ' Walks from the last index down, so removing an item does not shift the positions still to
       ' be visited.
       For i As Integer = Me.Count - 1 To 0 Step -1
         Dim item As SalaDeEstudo = Me(i)

         For Each whereItem As Where In wheres
            Dim removeItem As Boolean = False
            Dim property_ As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName)
            With whereItem

            If property_.CanRead Then
               Dim val As Object = property_.GetValue(item, Nothing)

               ' Only Equals comparisons can remove an item; any other comparison leaves it in the
               ' list.
               Select Case .Comparison

                Case Comparison.Equals
                    If (Not Object.Equals(val, .ParameterValue)) Then
                        removeItem = True
                    End If
               End Select
            End If
            End With
            If removeItem Then
                Me.Remove(item)
                ' Once an item is removed, its remaining conditions are skipped.
                Exit For
            End If
         Next
       Next

       Return Me
    End Function
    #End Region
End Class
End Namespace
