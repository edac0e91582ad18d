' Holds ArmazenamentoDadosAvaliacoesGrafico records as a SubSonic ActiveList. It can narrow the
' list in memory by its where conditions without querying the database again.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed collection for the ArmazenamentoDadosAvaliacoesGrafico class.
''' </summary>
<Serializable()> _
Public Class ArmazenamentoDadosAvaliacoesGraficoCollection
    Inherits ActiveList(Of ArmazenamentoDadosAvaliacoesGrafico, ArmazenamentoDadosAvaliacoesGraficoCollection)
Public Sub New()
End Sub

''' <summary>
''' Filters an existing collection based on the set criteria. This is an in-memory filter
''' </summary>
''' <returns>ArmazenamentoDadosAvaliacoesGraficoCollection</returns>
    Public Function Filter() As ArmazenamentoDadosAvaliacoesGraficoCollection
        ' Walks backwards so removing the current item does not shift indexes still to visit. Each
        ' condition is matched to a public property by name, ignoring case, and compared by
        ' Object.Equals. An item is dropped at the first failing Equals condition, and conditions
        ' with any other comparison never remove an item.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ArmazenamentoDadosAvaliacoesGrafico = Me(i)
            For Each wh As Where In Me.wheres
                Dim remove As Boolean = False
                Dim propertyVal As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If propertyVal.CanRead Then
                    Dim val As Object = propertyVal.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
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
        ' Returns the same list instance, changed in place.
        Return Me
    End Function

End Class

End Namespace
