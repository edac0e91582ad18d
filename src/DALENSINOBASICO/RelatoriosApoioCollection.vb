' Holds a list of RelatoriosApoio records and filters it in place against the list's stored where
' conditions. Each condition's column is read through a case-insensitive reflection lookup of a
' public instance property.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    <Serializable()> _
    Public Class RelatoriosApoioCollection
        Inherits ActiveList(Of RelatoriosApoio, RelatoriosApoioCollection)

        Public Sub New()
        End Sub

        Public Overloads Function Filter() As RelatoriosApoioCollection

            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As RelatoriosApoio = Me(i)
                For Each _where As Where In wheres
                    Dim remove As Boolean = False

                    Dim pi As Reflection.PropertyInfo = item.[GetType]().GetProperty(_where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item. Any other comparison leaves
                        ' the item in the list.
                        Select Case _where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, _where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If

                    If remove Then
                        Me.Remove(item)
                        ' Once one condition fails the item is removed, so the remaining
                        ' conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
