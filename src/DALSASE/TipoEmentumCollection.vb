' Holds a list of TipoEmentum records and can narrow that list in memory against its where
' conditions.
Imports SubSonic

Namespace LorroTix.DALSASE
<Serializable()> _
Public Class TipoEmentumCollection
    Inherits ActiveList(Of TipoEmentum, TipoEmentumCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks backwards so removing an item doesn't shift items not yet checked. An item is dropped
    ''' at its first Equals condition whose property value differs, with the property matched to the
    ''' column name case-insensitively. Other comparison kinds never remove anything. Returns the
    ''' same list, not a copy.
    ''' </summary>
    Public Function Filter() As TipoEmentumCollection
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As TipoEmentum = Me(i)
            For Each wh As Where In wheres
                Dim removeItem As Boolean = False
                Dim colValue As Object
                Dim propInst As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInst.CanRead Then
                    colValue = propInst.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(colValue, wh.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
