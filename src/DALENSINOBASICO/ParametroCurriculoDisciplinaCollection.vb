Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class ParametroCurriculoDisciplinaCollection
     Inherits ActiveList(Of  ParametroCurriculoDisciplina,  ParametroCurriculoDisciplinaCollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Checks each record against every condition in the inherited wheres list and removes any
    ''' record whose property fails an Equals condition, so the conditions combine as AND.
    ''' </summary>
    Public Function Filter() As ParametroCurriculoDisciplinaCollection 
    
        	Dim i As Integer = Me.Count - 1
			Dim rec As ParametroCurriculoDisciplina

        	' Walks backwards so removing an item does not shift items not yet checked.
        	Do While i >= 0
        	rec = Me.Item(i)
				For Each Where As SubSonic.Where In Me.wheres
                Dim propval As Object
                Dim removeRec As Boolean = False
                ' The column name is matched to a public instance property regardless of case, so
                ' a column "nome" finds a property named "Nome".
                Dim propInfo As Reflection.PropertyInfo = rec.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                 	propval = propInfo.GetValue(rec, Nothing)
                
                	' Only Equals conditions filter; other comparisons keep records.
                	Select Case Where.Comparison
                    	Case SubSonic.Comparison.Equals
							' Object.Equals uses the value's own Equals, so a boxed Integer 5
							' matches 5 but not a Long 5L; two Nothing values count as equal.
							If Not Object.Equals(propval, Where.ParameterValue) Then
                            	removeRec = True
                        	End If
                	End Select
                End If
                If removeRec Then
                    Me.Remove(rec)
                    ' Once the record is removed, its remaining conditions are skipped.
                    Exit For
                End If
           		Next
        	i -= 1
        	Loop
        	' Filters in place and returns this same collection.
        	Return Me
    End Function
End Class
End Namespace
