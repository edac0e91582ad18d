Imports SubSonic

Namespace LorroTix.DALSASE
    '''<summary>
    ''' Colleção tipada de uma lista de objetos DetalhesLocalidade.
    '''</summary>
    <Serializable()> _
    Public Class DetalhesLocalidadeCollection
        Inherits ActiveList(Of DetalhesLocalidade, DetalhesLocalidadeCollection)
        Public Sub New()
        End Sub
        '-----------------------------------------
        ' Helper Methods
        '-----------------------------------------
        ' wanted to keep the inline comparison methods here (vs. having them in ActiveList), since they are somewhat wordy
        ' hopefully this will not cause designer code any problems we haven't yet foreseen
        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>List(Of DetalhesLocalidade)</returns>
        Public Function Filter() As DetalhesLocalidadeCollection
            ' Walks backwards so that removing the item at i does not shift the items still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DetalhesLocalidade = Me(i)
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                    If pi.CanRead Then
                        Dim columnValue As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Equals also compares type, so a parameter of 5L never matches an
                                ' Integer property holding 5, and the item is removed.
                                If Not Object.Equals(columnValue, w.ParameterValue) Then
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
            ' Filters in place and returns this same instance, so removed items are lost from it.
            Return Me
        End Function
    End Class

End Namespace
