' Holds Bonificaco records in a SubSonic ActiveList and narrows them in memory. Filter removes
' each item that fails an equality condition in the inherited wheres list. Each condition's column
' name is matched to a public property by case-insensitive reflection.
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the Bonificaco class.
''' </summary>
<Serializable()> _
Public Class BonificacoCollection
    Inherits ActiveList(Of Bonificaco, BonificacoCollection)

    Public Sub New()
    End Sub

#Region "Filter"

    ''' <summary>
    ''' Walks backward so that removals do not shift items not yet visited. Only Equals conditions
    ''' can remove an item. The list is changed in place and returned.
    ''' </summary>
    Public Function Filter() As BonificacoCollection

        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Bonificaco = Me(i)

            For Each col As Where In wheres
                Dim shouldRemove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If prop.CanRead Then
                    Dim testVal As Object = prop.GetValue(item, Nothing)

                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(testVal, col.ParameterValue) Then shouldRemove = True
                            Exit Select
                    End Select
                End If

                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me

    End Function

#End Region

End Class
End Namespace
