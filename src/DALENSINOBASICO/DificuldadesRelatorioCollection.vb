' Holds a SubSonic list of DificuldadesRelatorio items and filters it in memory against the list's
' own Where conditions.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class DificuldadesRelatorioCollection
    Inherits ActiveList(Of DificuldadesRelatorio, DificuldadesRelatorioCollection)
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Walks backwards so that Remove does not shift items not yet visited. The first failed Equals
    ''' condition removes the item. Other comparison types never remove anything. Returns this same,
    ''' now modified collection.
    ''' </summary>
    Public Function Filter() As DificuldadesRelatorioCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DificuldadesRelatorio = Me(i)
            For Each w As Where In Wheres
                Dim _remove As Boolean = False
                ' The lookup ignores case, so a column named PK_X matches a property Pk_X.
                Dim pi As Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                _remove = True
                            End If
                        Case Else
                            'other comparison operators not implemented.
                    End Select
                End If
                If _remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
