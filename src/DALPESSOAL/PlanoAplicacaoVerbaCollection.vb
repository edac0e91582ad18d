' Holds PlanoAplicacaoVerba records as a SubSonic list. Filter applies the list's stored where
' conditions in memory by reading each record's properties through reflection. It removes records
' that fail an equality condition and returns the same list, not a copy.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the PlanoAplicacaoVerba class.
''' </summary>
<Serializable()> _
Public Class PlanoAplicacaoVerbaCollection
    Inherits ActiveList(Of PlanoAplicacaoVerba, PlanoAplicacaoVerbaCollection)
    Public Sub New()

    End Sub
    Public Function Filter() As PlanoAplicacaoVerbaCollection
        ' The loop walks backwards, so removing the current item does not shift the indexes still
        ' to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PlanoAplicacaoVerba = Me(i)
            For Each col As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' The property is found by the condition's column name, ignoring case, so column
                ' names must match public instance property names.
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (pi.CanRead) Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions can remove a record. Any other comparison leaves the
                    ' record in place.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                ' Once a record is removed, Exit For skips its remaining conditions and moves on
                ' to the previous index.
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
