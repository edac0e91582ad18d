' Keeps a list of Habilitacoes1Ciclo records and filters it in place, dropping each item whose
' property value is not equal to the value of an Equals where clause on that column.
Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class Habilitacoes1CicloCollection
    Inherits SubSonic.ActiveList(Of Habilitacoes1Ciclo, Habilitacoes1CicloCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As Habilitacoes1CicloCollection
        ' Counting down from Count - 1 to 0 means a removal never shifts an item not yet checked;
        ' an empty list runs the loop zero times.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Habilitacoes1Ciclo = Me(i)
            For Each w As SubSonic.Where In Me.wheres
                Dim compare As Boolean = False

                Dim pi As Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                compare = True
                            End If
                    End Select
                End If
                If compare Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
