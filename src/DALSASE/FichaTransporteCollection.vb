' Extends SubSonic's ActiveList with a Filter that removes loaded FichaTransporte items failing
' the list's where clauses, checked in memory through reflection.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()> _
Public Class FichaTransporteCollection
    Inherits ActiveList(Of FichaTransporte, FichaTransporteCollection)

    Public Sub New()

    End Sub


    ''' <summary>
    ''' Walks from the end so a removal does not shift items not yet visited. Each clause's column
    ''' name is matched case-insensitively to a public property, and only Equals comparisons can
    ''' remove an item. Returns the same list.
    ''' </summary>
    Public Function Filter() As FichaTransporteCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FichaTransporte = Me(i)
            For Each whereClause As Where In wheres


                Dim bRemove As Boolean = False
                Dim pNew As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pNew.CanRead Then
                    Dim val As Object = pNew.GetValue(item, Nothing)
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                bRemove = True
                            End If
                            Exit Select
                        Case Else
                    End Select
                End If

                If bRemove Then
                    Me.Remove(item)
                    ' Stops checking further clauses once the item has been removed.
                    Exit For
                End If
            Next

        Next
        Return Me
    End Function

End Class
End Namespace
