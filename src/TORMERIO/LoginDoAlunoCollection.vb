' Gives LoginDoAluno records a list type whose Filter removes, in place, each item whose property
' value fails any Equals test in the inherited wheres list, looking the property up by column name
' while ignoring case.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class LoginDoAlunoCollection
    Inherits ActiveList(Of LoginDoAluno, LoginDoAlunoCollection)
    Public Sub New()
    End Sub
    
    Public Function Filter() As LoginDoAlunoCollection
        ' Iterates backwards so removals do not shift the indices still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As LoginDoAluno = Me(i)
            For Each test As Where In wheres
                
                Dim remove As Boolean = False
                Dim pi As PropertyInfo = item.GetType().GetProperty(test.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim compareTo As Object = pi.GetValue(item, Nothing)
                    
                    Select Case test.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(compareTo, test.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                
                ' Only Comparison.Equals tests can cause removal; leaving the loop stops a second
                ' removal of the same item.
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
