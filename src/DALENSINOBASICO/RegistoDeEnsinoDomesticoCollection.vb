' Provides an in-memory list of RegistoDeEnsinoDomestico records whose Filter method removes, in
' place, each item that fails one of the collection's Equals conditions and returns the same list.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the RegistoDeEnsinoDomestico class.
''' </summary>
<Serializable()> _
Public Class RegistoDeEnsinoDomesticoCollection
    Inherits ActiveList(Of RegistoDeEnsinoDomestico, RegistoDeEnsinoDomesticoCollection)

    Public Sub New()

    End Sub

    Public Function Filter() As RegistoDeEnsinoDomesticoCollection
        ' Walks backward, so removing the current item does not shift unvisited ones.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RegistoDeEnsinoDomestico = Me(i)
            For Each w As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' Matches each condition's column name case-insensitively against public instance
                ' properties, so a condition on "COLUMN" finds a property named Column.
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim itemValue As Object = p.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(itemValue, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class

End Namespace
