' Filters a loaded VencRemunVariavelCEF list in memory by its where clauses, removing non-matching
' items in place and returning the same list.
Imports LorroTix.DALVENC
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALVENC
	<Serializable>
	Public Class VencRemunVariavelCEFCollection
		Inherits ActiveList(Of VencRemunVariavelCEF, VencRemunVariavelCEFCollection)
		Public Sub New()
		End Sub

        Public Function Filter() As VencRemunVariavelCEFCollection
            ' Walking down from the last index keeps the indexes of unvisited items valid after a
            ' removal.
            For i As Integer = Count - 1 To 0 Step -1
                Dim item As VencRemunVariavelCEF = Me(i)

                For Each where As Where In wheres
                    Dim remove As Boolean = False
                    ' Column names match public instance properties regardless of case.
                    Dim prop = item.GetType.GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val = prop.GetValue(item, Nothing)
                        ' Only Equals clauses remove items; clauses with other comparisons keep
                        ' them.
                        Select Case where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then remove = True
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' A removed item's remaining clauses are skipped.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function

	End Class
End Namespace
