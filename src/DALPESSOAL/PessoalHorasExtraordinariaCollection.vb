' Provides the list type for PessoalHorasExtraordinaria records, with an in-memory Filter that
' removes items failing any Equals condition in wheres.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Collection class for the PessoalHorasExtraordinaria active record.
''' </summary>
<Serializable()> _
Public Class PessoalHorasExtraordinariaCollection
        Inherits ActiveList(Of PessoalHorasExtraordinaria, PessoalHorasExtraordinariaCollection)
        
        Public Function Filter() As PessoalHorasExtraordinariaCollection
            ' Goes backwards so that removals do not skip the next item.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalHorasExtraordinaria = Me(i)
                For Each col As SubSonic.Where In wheres
                    Dim removeItem As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        If col.Comparison = SubSonic.Comparison.Equals Then
                            ' Values must be equal and of the same type: an Integer 3 does not
                            ' match a Long 3, so that item is removed.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                removeItem = True
                            End If
                        End If
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Leaves the condition loop once the item is removed, so it is not removed
                        ' again.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
        
    End Class
End Namespace
