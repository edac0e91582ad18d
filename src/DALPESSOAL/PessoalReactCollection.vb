' Keeps a SubSonic active list of PessoalReact records and prunes it in place against the list's
' where conditions; Filter reads each condition's column through case-insensitive reflection on
' public properties.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable> _
Public Class PessoalReactCollection
    Inherits ActiveList(Of PessoalReact, PessoalReactCollection)
    Public Sub New()

    End Sub

    Public Function Filter() As PessoalReactCollection
        ' Walks backward so that removing the current item does not shift the indexes still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PessoalReact = Me(i)
            For Each w As Where In Me.wheres
                Dim remove As Boolean = False
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If (pi.CanRead) Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Only Equals conditions remove items; other comparison kinds leave
                            ' the item in place.
                            If Not Object.Equals(val, w.ParameterValue) Then remove = True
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
