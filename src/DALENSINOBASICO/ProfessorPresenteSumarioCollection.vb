' A typed SubSonic ActiveList of ProfessorPresenteSumario records whose Filter removes, in place,
' the items that fail the collection's where clauses.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' A strongly-typed collection of ProfessorPresenteSumario instances.
	''' </summary>
	<Serializable()> _
	Public Class ProfessorPresenteSumarioCollection
		Inherits ActiveList(Of ProfessorPresenteSumario, ProfessorPresenteSumarioCollection)

		Public Sub New()
		End Sub

		''' <summary>
        '''  Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>ProfessorPresenteSumarioCollection</returns>
		Public Function Filter() As ProfessorPresenteSumarioCollection
            ' The loop walks backwards so that removing an item does not shift the items still to
            ' be checked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ProfessorPresenteSumario = Me(i)
                
				For Each whereClause As Where In Me.wheres
					Dim isMatch As Boolean = False
					Dim compareTo As Object
					
				' The where clause's column name is matched to a public instance property of the
				' item, ignoring case.
				Dim property1 As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (property1.CanRead) Then
                    compareTo = property1.GetValue(item, Nothing)
                    Dim op As Comparison = whereClause.Comparison
                    ' Only Equals comparisons are evaluated. Any other comparison leaves isMatch
                    ' False, so it never removes an item.
                    Select Case op
                        Case Comparison.Equals
                            ' isMatch here means the item failed the clause. For example, with a
                            ' clause requiring 5, an item holding 7 sets isMatch and is removed.
                            If Object.Equals(compareTo, whereClause.ParameterValue) = False Then
                                isMatch = True
                            End If
                        
                    End Select
                End If
                
				' The first failing clause removes the item, and the inner loop stops so the same
				' item is not removed twice.
				If isMatch Then
					Me.Remove(item)
					Exit For
				End If
				
			Next
		Next
			' The same collection is returned after being changed in place, not a filtered copy.
			Return Me
		End Function
		
	End Class

End Namespace
