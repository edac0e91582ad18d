' Holds a list of LinhaMatriculaApagadaEA records and prunes it in memory against the list's where
' conditions.
Imports InovarMais.Avaliacoes
Imports InovarMais.Core
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the LinhaMatriculaApagadaEA class.
''' </summary>
<Serializable()> _
Public Class LinhaMatriculaApagadaEACollection
    Inherits ActiveList(Of LinhaMatriculaApagadaEA, LinhaMatriculaApagadaEACollection)
	
	Public Function Filter() As LinhaMatriculaApagadaEACollection
		' Walks the list backwards so that removals do not shift entries not yet visited. An entry
		' is dropped at the first Equals condition whose value differs from the property named by
		' the condition's column; other comparisons never remove it.
		for i as Integer = Me.Count - 1 to 0 step -1
            Dim entry As LinhaMatriculaApagadaEA = Me(i)
			
			For Each w As Where In wheres
                Dim removeEntry As Boolean = False
				Dim prop As System.Reflection.PropertyInfo = entry.GetType().GetProperty(w.ColumnName)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(entry, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then removeEntry = True
                    End Select
                End If
                If removeEntry Then
                    Me.Remove(entry)
                    Exit For
                End If
			Next
		Next
		Return Me
	End Function
	
End Class

End Namespace
