Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Collection or a list of DisciplinasSalaDeEstudo objects.
	''' </summary>
    <Serializable()> _
    Partial Public Class DisciplinasSalaDeEstudoCollection
        Inherits ActiveList(Of DisciplinasSalaDeEstudo, DisciplinasSalaDeEstudoCollection)
        Public Sub New()
        End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>DisciplinasSalaDeEstudoCollection</returns>
        Public Function Filter() As DisciplinasSalaDeEstudoCollection
            ' Walks backwards so Remove only shifts items already checked. For example, with 5
            ' items, removing index 3 leaves indexes 0 to 2 where the loop still expects them.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DisciplinasSalaDeEstudo = Me(i)
                ' An item stays only if it passes every criterion. The first failing criterion
                ' removes it.
                For Each wt As Where In wheres
                    Dim removeItem As Boolean = False
                    ' Matched by property name through reflection, ignoring case. A ColumnName
                    ' with no readable property on the item skips that criterion and does not
                    ' remove anything.
                    Dim compareTo As Reflection.PropertyInfo = item.[GetType]().GetProperty(wt.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    'if it's not a column on the table, assume they are trying to
                    'filter on something non-persistant in the inherrited class
                    If compareTo IsNot Nothing AndAlso compareTo.CanRead Then
                        Dim val As Object = compareTo.GetValue(item, Nothing)
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values also compares types. A stored
                                ' Integer 5 against a Long 5 parameter is not equal, so the item
                                ' is removed.
                                If Not Object.Equals(val, wt.ParameterValue) Then
                                    removeItem = True
                                End If
                            ' Comparisons other than Equals are not evaluated, so those criteria
                            ' never remove an item.
                            Case Else
                                Exit Select
                        End Select
                    End If
                    If removeItem Then
                        ' Removes from this same collection. The filter works in place and does
                        ' not make a copy.
                        Me.Remove(item)
                        ' Once the item is removed, its remaining criteria are not checked.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance now holding only the matching items, so calls can be
            ' chained.
            Return Me
        End Function

    End Class
End Namespace
