' Narrows an already loaded list of VencimentosParentalidadeMese objects in memory. It removes
' each item that fails any Equals condition in the inherited wheres and returns the same mutated
' collection.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
'''<summary>
''' Strongly-typed collection for the VencimentosParentalidadeMese class.
''' </summary>
<Serializable()> _
Public Class VencimentosParentalidadeMeseCollection
    Inherits ActiveList(Of VencimentosParentalidadeMese, VencimentosParentalidadeMeseCollection)
    Public Sub New()
    End Sub


    Public Function Filter() As VencimentosParentalidadeMeseCollection
        ' Walks backwards so that removing item i leaves the indexes below it unchanged. Each
        ' where looks up a public instance property by column name, ignoring case. Only Equals
        ' conditions can remove an item; one failed condition removes it and stops checking it.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosParentalidadeMese = Me(i)
            For Each w As Where In wheres
                Dim bRemove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                bRemove = True
                            End If
                    End Select
                End If
                If bRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class

End Namespace
