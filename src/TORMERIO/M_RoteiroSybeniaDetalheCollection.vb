' Narrows an already loaded list in memory: an item stays only if, for each Equals condition in
' wheres, its property with that column name (case-insensitive) holds an equal value. Other
' comparisons never remove an item.
Imports SubSonic
Namespace LorroTix.TORMERIO
<Serializable()>
Public Class M_RoteiroSybeniaDetalheCollection
    Inherits ActiveList(Of M_RoteiroSybeniaDetalhe, M_RoteiroSybeniaDetalheCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As M_RoteiroSybeniaDetalheCollection

        ' Walks from the last index down, so a removal does not shift positions still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As M_RoteiroSybeniaDetalhe = Me(i)

            For Each col As SubSonic.Where In wheres

                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim testValue As Object = pi.GetValue(item, Nothing)

                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(testValue, col.ParameterValue) Then remove = True
                            Exit Select
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    Exit For
                End If

            Next col
        Next i

        Return Me

    End Function

End Class

End Namespace
