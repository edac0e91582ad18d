' Holds a list of VencimentosBaseRetroactivo records whose Filter method prunes the list in place
' against its where conditions, matching each condition to a property by name regardless of case.
Imports SubSonic

Namespace LorroTix.DALPESSOAL


    <Serializable()> _
    Partial Public Class VencimentosBaseRetroactivoCollection
        Inherits ActiveList(Of VencimentosBaseRetroactivo, VencimentosBaseRetroactivoCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As VencimentosBaseRetroactivoCollection

            Dim index As Integer
            Dim item As VencimentosBaseRetroactivo

            ' Walking the list backwards means that removing an item does not shift the indices
            ' still to be visited.
            For index = Me.Count - 1 To 0 Step -1
                item = Me.Item(index)
                For Each col As Where In wheres
                    Dim isMatch As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals conditions act: an item is removed as soon as its property
                        ' value differs from the parameter value, and any other comparison never
                        ' removes anything.
                        Select Case col.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select

                    End If
                    If isMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function
    End Class

End Namespace
