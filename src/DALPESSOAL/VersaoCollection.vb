' Adds an in-memory filter to the SubSonic list of Versao records, removing items that fail the
' conditions in wheres and returning the same list.
Namespace LorroTix.DALPESSOAL
    <Serializable()>
    Public Class VersaoCollection
        Inherits SubSonic.ActiveList(Of Versao, VersaoCollection)

#Region "Filter methods"

        Public Function Filter() As VersaoCollection
            Dim i As Integer
            Dim item As Versao
            ' Walks backwards so removing the current item does not shift the indexes still to be
            ' visited.
            For i = Count - 1 To 0 Step -1
                item = Me.Item(i)
                For Each L As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(L.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        'Compare the values
                        Dim value As Object = pi.GetValue(item, Nothing)
                        ' Properties are matched to column names ignoring case; only an Equals
                        ' mismatch removes an item, other comparisons keep it, and the first
                        ' failure stops checking.
                        Select Case L.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, L.ParameterValue) Then
                                    remove = True
                                End If
                            Case Else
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


#End Region
    End Class

End Namespace
