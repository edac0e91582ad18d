' Filters this SubSonic ActiveList in place, removing each item for which any Equals condition in
' the inherited wheres fails against the matching public property, which is read by reflection.
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Controlador principal para a Coleção
''' </summary>
<Serializable> _
Partial Public Class RubricasDescontaDescontoCollection
    Inherits ActiveList(Of RubricasDescontaDesconto, RubricasDescontaDescontoCollection)
    Public Sub New()
        MyBase.New()
    End Sub

#Region "Filter by WHERE"
    ''' <summary>
    ''' Changes and returns this same collection, so wheres must be filled before the call; with no
    ''' conditions, nothing is removed.
    ''' </summary>
    Public Function Filter() As RubricasDescontaDescontoCollection

        For i As Integer = Me.Count - 1 To 0 Step -1 'Reversed, so won't be affected by changes in index of an item when  removed inside the loop
            Dim item As RubricasDescontaDesconto = Me(i)
            For Each w As Where In wheres
                Dim remove As Boolean = False
                ' Column names match property names regardless of case, so "CODIGO" finds Codigo.
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals treats two Nothing values as equal, but a boxed
                            ' Integer 5 does not equal a Long 5.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                        ' Any comparison other than Equals keeps the item.
                        Case Else
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' A removed item's remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

#End Region

End Class

End Namespace
