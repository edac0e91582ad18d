' Holds a list of AreaParametroCurriculoModulo records. It can narrow that list in place using the
' collection's where conditions, matched to record properties by name through reflection.
Imports SubSonic
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the AreaParametroCurriculoModulo class.
	''' </summary>
	<System.Serializable()> _
	Public Class AreaParametroCurriculoModuloCollection
        Inherits ActiveList(Of AreaParametroCurriculoModulo, AreaParametroCurriculoModuloCollection)

		Public Sub New()
		End Sub
		
		Public Function Filter() As AreaParametroCurriculoModuloCollection
            ' The loop walks backwards so that removing an item does not shift the positions still
            ' to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As AreaParametroCurriculoModulo = Me(i)
                For Each where As SubSonic.Where In wheres
                    Dim removeItem As Boolean = False
                    ' The lookup ignores case, so a column name still finds its property when the
                    ' capitalization differs.
                    Dim methodInfo As PropertyInfo = item.GetType().GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                        If methodInfo.CanRead Then
                            Dim val As Object = methodInfo.GetValue(item, Nothing)
                            Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Only Equals conditions can remove an item. One mismatch removes
                                ' it and skips its remaining conditions.
                                If ((Object.Equals(val, where.ParameterValue) = False)) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same collection, now reduced, so calls can be chained.
            Return Me
		End Function
		
					
	End Class
End Namespace
