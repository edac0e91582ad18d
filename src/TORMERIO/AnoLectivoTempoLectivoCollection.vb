' Holds AnoLectivoTempoLectivo records and filters them in memory with the same reflection-based
' equality matching as AnoLectivoGrelhaCollection.
Imports SubSonic

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' Controlls AnoLectivoTempoLectivo Collection
    ''' </summary>
    <Serializable()>
    Public Class AnoLectivoTempoLectivoCollection
        Inherits ActiveList(Of AnoLectivoTempoLectivo, AnoLectivoTempoLectivoCollection)
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Filters (hides) items out of the collection based on the filter
        ''' </summary>
        ''' <returns></returns>
        Public Function Filter() As AnoLectivoTempoLectivoCollection
            ' Backward walk so that removing an item does not skip the one after it.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim deleteItem As Boolean = False
                Dim item As AnoLectivoTempoLectivo = Me(i)
                For Each where As Where In wheres
                    deleteItem = False
                    Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case Comparison.Equals
                                ' Object.Equals requires the same boxed type, so an Integer
                                ' property never matches a Long parameter of equal value.
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    deleteItem = True
                                End If
                                Exit Select
                        End Select
                    End If
                    ' The first failing condition removes the item and skips the rest of its
                    ' conditions.
                    If deleteItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
