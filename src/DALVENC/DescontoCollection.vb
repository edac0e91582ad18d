Imports SubSonic

Namespace LorroTix.DALVENC

    ''' <summary>
    ''' Strongly-typed collection for the Desconto class.
    ''' </summary>
    <Serializable()> _
    Public Class DescontoCollection
        Inherits ActiveList(Of DALPESSOAL.Desconto, DescontoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>DescontoCollection</returns>
        Public Function Filter() As DescontoCollection
            ' Walks from the end so that removing an item never shifts the index of an item not
            ' yet visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DALPESSOAL.Desconto = Me(i)
                For Each w As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A column named like its class, such as Desconto, is the property DescontoX.
                    If prop Is Nothing Then prop = item.GetType().GetProperty(w.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim compareTo As Object = prop.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Only equality conditions can remove an item, and any other
                                ' comparison leaves it in place.
                                If Not Object.Equals(compareTo, w.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' The collection is filtered in place and returned itself, not a copy.
            Return Me
        End Function

    End Class

End Namespace
