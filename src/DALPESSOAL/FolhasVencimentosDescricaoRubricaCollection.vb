' A SubSonic active list of FolhasVencimentosDescricaoRubrica records; Filter prunes the loaded
' items in place against the list's stored where conditions.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable>
Public Class FolhasVencimentosDescricaoRubricaCollection
    Inherits ActiveList(Of FolhasVencimentosDescricaoRubrica, FolhasVencimentosDescricaoRubricaCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As FolhasVencimentosDescricaoRubricaCollection
        ' Walking from the end keeps unvisited indices valid while items are removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FolhasVencimentosDescricaoRubrica = Me(i)
            For Each condition As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' Column names match public instance properties regardless of case.
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim val As Object = p.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item; any other comparison keeps it.
                    Select Case condition.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, condition.ParameterValue) Then shouldRemove = True
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' A removed item is not checked against further conditions.
                    Exit For
                End If
            Next
        Next
        ' Returns this same list, now reduced, not a copy.
        Return Me
    End Function
End Class
End Namespace
