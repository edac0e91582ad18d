' Holds a list of CalendarioMomento records and trims it in place against the Where conditions of
' the base list. For each condition, reflection reads the item's property named by that
' condition's column.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

'''<summary>
''' Strongly-typed collection for the CalendarioMomento class.
'''</summary>
<Serializable()> _
Public Class CalendarioMomentoCollection
    Inherits ActiveList(Of CalendarioMomento, CalendarioMomentoCollection)
    Public Sub New()
    End Sub
    
    Public Function Filter() As CalendarioMomentoCollection
        ' Walks backwards so that removing an item does not shift the items not yet visited. Only
        ' Equals conditions can remove an item; other comparisons are ignored. The first unmet
        ' condition removes the item and stops checking the rest.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As CalendarioMomento = Me(i)
            For Each Where As [Where] In wheres
                Dim IsRemovable As Boolean = False
                
                Dim [property] As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName)
                If [property].CanRead Then
                    Dim _value As Object = [property].GetValue(item, Nothing)
                    Select Case [Where].Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(_value, [Where].ParameterValue) Then
                                IsRemovable = True
                            End If
                            Exit Select
                    End Select
                End If
                
                If IsRemovable Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
    
End Class
End Namespace
