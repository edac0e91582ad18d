Imports SubSonic

Namespace LorroTix.DALPESSOAL
#Region "TabFeriadoCollection"
'''<summary>
''' TabFeriadoCollection was auto generated with a tool to provide you with some basics you can use to manipulate your database.
'''</summary>
<Serializable()> _
Public Class TabFeriadoCollection
    Inherits ActiveList(Of TabFeriado, TabFeriadoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>TabFeriadoCollection</returns>
    Public Function Filter() As TabFeriadoCollection
        ' Walks backwards so removals do not skip the next item.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TabFeriado = Me(i)
            ' An item stays only if it passes every where. Only Equals comparisons are applied,
            ' and values must match in type as well as value.
            For Each where As SubSonic.Where In wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propertyValue = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(propertyValue, where.ParameterValue) Then
                                remove = True
                            End If
                            Exit Select
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Filters in place and returns this same list.
        Return Me
    End Function

End Class
#End Region

End Namespace
