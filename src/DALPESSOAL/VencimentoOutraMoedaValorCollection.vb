' Lists VencimentoOutraMoedaValor records on top of the Subsonic ActiveList and adds Filter.
' Filter narrows a list already in memory by the Equals conditions in the wheres list and returns
' the same list, now shorter.
Imports Subsonic
Imports System.Reflection

Namespace LorroTix.DALPESSOAL

<Serializable()> _
Public Class VencimentoOutraMoedaValorCollection
    Inherits ActiveList(Of VencimentoOutraMoedaValor, VencimentoOutraMoedaValorCollection)
    Public Sub New()


    End Sub
    Public Function Filter() As VencimentoOutraMoedaValorCollection

        ' Goes backwards so that removals do not skip items. Only Equals conditions remove
        ' anything, and they match property names ignoring case.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentoOutraMoedaValor = Me(i)
            For Each column As Where In wheres
                Dim remove As Boolean = False
                Dim p As PropertyInfo = (item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase))
                If p.CanRead Then
                    Dim value As Object = p.GetValue(item, Nothing)

                    Select Case column.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares types, so an Integer property never
                            ' equals a Long parameter and the item is dropped.
                            If Not Object.Equals(value, column.ParameterValue) Then
                                remove = True
                            End If
                    End Select

                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition removes the item, and its remaining conditions are not
                    ' checked.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

End Namespace
