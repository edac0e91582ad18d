' Narrows this collection in place to the LocalEntrada items that match every clause in wheres,
' reading each clause's column as a public instance property by reflection and removing any item
' whose value differs.
Imports SubSonic
Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Strongly-typed collection for the LocalEntradaCollection class.
    ''' </summary>
    <Serializable()> _
    Public Class LocalEntradaCollection
        Inherits ActiveList(Of LocalEntrada, LocalEntradaCollection)
        Public Sub New()

        End Sub

        Public Shadows Function Filter() As LocalEntradaCollection
            ' Walks backward so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LocalEntrada = Me(i)
                For Each whereClause As SubSonic.Where In wheres

                    Dim removeItem As Boolean = False

                    Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals comparisons can remove an item; clauses of any other
                        ' comparison leave it in place.
                        Select Case whereClause.Comparison

                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, whereClause.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' The item is already gone, so its remaining clauses are skipped.
                        Exit For
                    End If
                Next
            Next

            ' Returns this same instance, now narrowed, so calls can be chained.
            Return Me

        End Function
    End Class
End Namespace
