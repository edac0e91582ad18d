' A typed SubSonic ActiveList of VencimentosApagado records whose Filter removes, in place, every
' item whose property value fails any Equals condition in the list's inherited wheres.
Imports SubSonic

Namespace LorroTix.DALVENC

''' <summary>
''' Strongly-typed collection for the VencimentosApagado class.
''' </summary>
<Serializable()> _
Public Class VencimentosApagadoCollection
    Inherits ActiveList(Of VencimentosApagado, VencimentosApagadoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencimentosApagadoCollection</returns>
    Public Function Filter() As VencimentosApagadoCollection
        ' Iterates from the end so each removal leaves the indices still to visit unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosApagado = Me(i)
            For Each column As SubSonic.Where In wheres
                Dim remove As Boolean = False
                Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val = propInfo.GetValue(item, Nothing)
                    Select Case column.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals also compares value types, so an Int16 property never
                            ' equals an Int32 parameter.
                            If Not Object.Equals(val, column.ParameterValue) Then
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
        ' Returns this same, now reduced, list.
        Return Me
    End Function
End Class
End Namespace
