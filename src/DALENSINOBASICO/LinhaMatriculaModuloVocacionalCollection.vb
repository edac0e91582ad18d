' Holds LinhaMatriculaModuloVocacional records, and Filter removes in place every item that fails
' an Equals condition from the inherited wheres list, then returns the same collection.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Collection of LinhaMatriculaModuloVocacionalCollection
''' </summary>
<Serializable()> _
Public Class LinhaMatriculaModuloVocacionalCollection
	Inherits ActiveList(Of LinhaMatriculaModuloVocacional, LinhaMatriculaModuloVocacionalCollection)
	Public Function Filter() As LinhaMatriculaModuloVocacionalCollection
        ' Walks backwards so that removing the current item does not shift the items still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As LinhaMatriculaModuloVocacional = Me(i)
            For Each wt As Where In Me.wheres
                Dim remove As Boolean = False
                ' Each condition's column is matched to a public instance property by name,
                ' ignoring case. Only Comparison.Equals can cause a removal; any other comparison
                ' keeps the item.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wt.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wt.ParameterValue) Then
                                remove = True
                            End If
                        Case Else

                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once an item has been removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
