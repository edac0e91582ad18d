' Declares a SubSonic list type for LinhasProcessoNEE records. Its Filter prunes the loaded items
' in place, walking backward and dropping each item whose property fails an equality condition
' from the inherited wheres list.
Imports SubSonic
Imports System
Imports System.Collections.Generic
Imports System.Data

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Collection class for the A_LinhasProcessoNEE table.
	''' </summary>
	<Serializable()> _
	Public Class LinhasProcessoNEECollection
		Inherits ActiveList(Of LinhasProcessoNEE, LinhasProcessoNEECollection)
        Public Sub New()
        End Sub
        Public Function Filter() As LinhasProcessoNEECollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LinhasProcessoNEE = Me(i)
                For Each col As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' The property is looked up by the condition's exact name, without ignoring
                    ' case, so the condition's column name must match the property's spelling and
                    ' case.
                    Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                    If propertyInfo.CanRead Then
                        Dim value As Object = propertyInfo.GetValue(item, Nothing)
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, col.ParameterValue) Then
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
            Return Me
        End Function

	End Class
End Namespace
