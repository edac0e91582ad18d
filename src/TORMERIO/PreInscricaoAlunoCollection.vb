' Holds a serializable list of PreInscricaoAluno records on SubSonic's ActiveList and adds Filter,
' which trims the list in memory against its stored where conditions.
Imports System.Data.Common
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.TORMERIO
''' <summary>
''' Custom List class for PreInscricaoAluno
''' </summary>
<System.Serializable()> _
Public Class PreInscricaoAlunoCollection
    Inherits ActiveList(Of PreInscricaoAluno, PreInscricaoAlunoCollection)
    Public Sub New()
    End Sub
    
    Public Function Filter() As PreInscricaoAlunoCollection
        ' Walks backward so that removing the current item does not shift the indexes still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PreInscricaoAluno = Me(i)
            For Each where As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' Finds the property whose name matches the where's column, ignoring case.
                Dim property1 As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If property1.CanRead Then
                    Dim val As Object = property1.GetValue(item, Nothing)
                    ' Only Equals comparisons can mark an item for removal, so any other
                    ' comparison keeps the item.
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Stops checking further wheres once the item is gone, so it is removed only
                    ' once.
                    Exit For
                End If
            Next
        Next
        ' Returns this same, now trimmed instance rather than a copy.
        Return Me
    End Function
End Class
End Namespace
