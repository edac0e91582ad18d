' Typed list of CodigosSituacaoCGA records. Its Filter prunes loaded items in memory against the
' list's collected where conditions, reading values by reflection and removing any item that fails
' an Equals condition.
Imports SubSonic

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Strongly-typed collection for the CodigosSituacaoCGA class.
    ''' </summary>
    <Serializable> _
    Public Class CodigosSituacaoCGACollection
        Inherits ActiveList(Of CodigosSituacaoCGA, CodigosSituacaoCGACollection)

        Public Sub New()
        End Sub

        Public Function Filter() As CodigosSituacaoCGACollection
            ' Walking backward keeps the unvisited indexes stable as items are removed. The same
            ' list instance is returned, and non-Equals conditions never remove anything.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As CodigosSituacaoCGA = Me(i)
                For Each where As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The property lookup ignores case, so a condition name only needs to match a
                    ' property name up to case.
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, where.ParameterValue) Then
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
            Return Me
        End Function


    End Class

End Namespace
