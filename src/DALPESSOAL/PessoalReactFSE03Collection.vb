' Filters the collection in place against its stored where clauses, removing each item whose
' property value fails an equality clause, then returns the same collection.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class PessoalReactFSE03Collection
    Inherits ActiveList(Of PessoalReactFSE03, PessoalReactFSE03Collection)
Public Function Filter() As PessoalReactFSE03Collection

    ' Walks backward so removing the current item doesn't shift positions still to visit.
    For i As Integer = Me.Count - 1 To 0 Step -1

        Dim obj As PessoalReactFSE03 = Me.Item(i)

        For Each clause As Where In wheres
            Dim shouldRemove As Boolean = False

            ' Finds the clause's column as a public instance property, ignoring case.
            Dim pi As System.Reflection.PropertyInfo = obj.GetType().GetProperty(clause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
            If pi.CanRead Then

                Dim val As Object = pi.GetValue(obj, Nothing)
                Select Case clause.Comparison

                    Case Comparison.Equals
                        If Not Object.Equals(val, clause.ParameterValue) Then
                            shouldRemove = True
                        End If

                End Select

            End If

            ' One failing clause drops the item; exiting stops a second removal.
            If shouldRemove Then
                Me.Remove(obj)
                Exit For
            End If
        Next

    Next

    Return Me

End Function
End Class
End Namespace
