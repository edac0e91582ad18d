' Filters a SubSonic ActiveList of Me_Situacao_Pd records in memory, removing each item whose
' property, read by reflection under the where-clause column name, fails an Equals criterion from
' wheres. Filter changes the collection itself and returns it.
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
	''' <summary>
	''' Strongly-typed collection for the Me_Situacao_Pd class.
	''' </summary>
    <Serializable()> _
	Public Class Me_Situacao_PdCollection
        Inherits ActiveList(Of Me_Situacao_Pd, Me_Situacao_PdCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>Me_Situacao_PdCollection</returns>
		Public Function Filter() As Me_Situacao_PdCollection
            ' Walks backward so a removal never shifts an index still to visit; with three items,
            ' removing index 2 leaves 0 and 1 in place.
            Dim i As Integer = Me.Count - 1
            Do While i > -1
                Dim o As Me_Situacao_Pd = Me(i)
                For Each col As SubSonic.Where In wheres
                    Dim bDone As Boolean = False

                    Dim val As System.Reflection.PropertyInfo = Me(i).GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If val.CanRead Then

                        Dim thisValue = val.GetValue(Me(i), Nothing)

                        ' Only Equals comparisons can drop an item; any other comparison keeps it.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(thisValue, col.ParameterValue) Then
                                    bDone = True
                                End If
                        End Select

                    End If
                    If bDone Then
                        Me.Remove(o)
                        ' After a removal the remaining criteria are skipped for that item.
                        Exit For
                    End If

                Next
                i -= 1

            Loop
            Return Me

        End Function


	End Class

End Namespace
