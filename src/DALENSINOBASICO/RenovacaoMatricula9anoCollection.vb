' Typed SubSonic list of RenovacaoMatricula9ano records, whose Filter method removes in memory any
' record that fails the list's stored where clauses and returns the same list.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable>
Public Class RenovacaoMatricula9anoCollection
    Inherits ActiveList(Of RenovacaoMatricula9ano, RenovacaoMatricula9anoCollection)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Function Filter() As RenovacaoMatricula9anoCollection
        ' Walking backward means Remove only shifts items already checked, so no index is skipped.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RenovacaoMatricula9ano = Me(i)
            For Each col As Where In wheres
                Dim remove As Boolean = false
                ' The column name is matched to a public instance property without regard to case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (pi.CanRead) Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals clauses can remove an item; any other comparison keeps it.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If (Object.Equals(val, col.ParameterValue) = false) Then
                                remove = true
                            End If
                    End Select
                End If
                If (remove) Then
                    Me.Remove(item)
                    ' Once an item is removed, its remaining clauses need no check.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class
End Namespace
