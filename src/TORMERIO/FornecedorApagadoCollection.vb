' Filters the collection in place against its stored Where conditions, removing any item whose
' named property fails an Equals match, then returns the same collection.
Imports SubSonic

Namespace LorroTix.TORMERIO
<Serializable>
Public Class FornecedorApagadoCollection
    Inherits ActiveList(Of FornecedorApagado, FornecedorApagadoCollection)
	Public Sub New()
	End Sub
        Public Function Filter() As FornecedorApagadoCollection
            ' Walking backwards keeps the remaining indices valid after a removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FornecedorApagado = Me(i)
                For Each w As Where In wheres
                    Dim bRemove As Boolean = False
                    ' Case-insensitive lookup lets the Where column name differ in casing from the
                    ' property.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim propVal As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; other comparison kinds are
                        ' ignored.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(propVal, w.ParameterValue) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(item)
                        ' Stops checking conditions once the item is removed.
                        Exit For
                    End If
                Next
            Next

            ' Returns this instance, so calls can be chained.
            Return Me

        End Function
End Class
End Namespace
