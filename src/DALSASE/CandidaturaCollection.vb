' Typed SubSonic list of Candidatura records with an in-memory Filter. It removes items that fail
' the list's Equals conditions, matching each condition's column name to a Candidatura property by
' reflection.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()>
Public Class CandidaturaCollection
    Inherits ActiveList(Of Candidatura, CandidaturaCollection)
    Public Sub New()
    End Sub

    ' Candidatura Collection Filter
    Public Function Filter() As CandidaturaCollection
        ' Walks backwards so removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Candidatura = Me(i)
            For Each [where] As Where In Me.wheres
                Dim remove As Boolean = False

                ' ColumnName is used as a Candidatura property name, ignoring case.
                Dim property_ As System.Reflection.PropertyInfo = item.GetType().GetProperty([where].ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If property_.CanRead Then
                    Dim propertyValue As Object = property_.GetValue(item, Nothing)
                    ' Only Comparison.Equals removes items; any other comparison leaves the item
                    ' in place.
                    Select Case [where].Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(propertyValue, [where].ParameterValue) Then
                                ' no match - remove item
                                remove = True
                            End If
                        Case Else

                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, so checking stops for this item.
                    Exit For
                End If
            Next
        Next
        ' Filters in place and returns the same list.
        Return Me
    End Function
End Class
End Namespace
