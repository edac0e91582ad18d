' Provides a typed SubSonic list of EstatutoAlunoMedidasCorrectiva records whose Filter removes in
' place, walking from last to first, each item that fails an Equals condition in its wheres.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the EstatutoAlunoMedidasCorrectiva class.
'''</summary>
<Serializable()> _
Public Class EstatutoAlunoMedidasCorrectivaCollection
    Inherits ActiveList(Of EstatutoAlunoMedidasCorrectiva, EstatutoAlunoMedidasCorrectivaCollection)
    
    Public Function Filter() As EstatutoAlunoMedidasCorrectivaCollection
        ' Walking backwards keeps the indexes still to be visited valid after Me.Remove shifts
        ' later items left.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As EstatutoAlunoMedidasCorrectiva = Me(i)
            For Each Where As Where In Me.wheres
                Dim removeItem As Boolean = False
                ' The lookup is case-sensitive, so Where.ColumnName must match the property name
                ' exactly, including case.
                Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, Where.ParameterValue) Then
                                removeItem = True
                                Exit Select
                            End If
                    End Select
                End If

                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

End Namespace
