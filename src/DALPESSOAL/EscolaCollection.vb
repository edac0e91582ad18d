' Holds a list of Escola records and removes, in place, those that fail the equality conditions in
' wheres. Each condition's column name is matched, ignoring case, to a public instance property.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class EscolaCollection
    Inherits ActiveList(Of Escola, EscolaCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As EscolaCollection
        ' Walks from the end so removing an item does not shift positions still to visit; only
        ' Equals conditions can remove an item, and other comparisons keep it.
        For i As Integer = Count - 1 To 0 Step -1
            Dim obj As Escola = Item(i)
            For Each w As SubSonic.Where In wheres
                Dim bRemove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = obj.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(obj, Nothing)
                    Select Case w.Comparison
                    Case Comparison.Equals
                        If Not Object.Equals(val, w.ParameterValue) Then
                            bRemove = True
                        End If
                        Exit Select
                    End Select
                End If
                If bRemove Then
                    Me.Remove(obj)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class
End Namespace
