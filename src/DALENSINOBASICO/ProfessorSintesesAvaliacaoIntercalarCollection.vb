' Holds a list of ProfessorSintesesAvaliacaoIntercalar records and can re-apply the list's own
' where conditions in memory. Filter removes non-matching records from this same list and returns
' it.
Imports System
Imports System.Data


Imports SubSonic
Imports SubSonic.Utilities
' ReSharper disable CheckNamespace

Namespace LorroTix.DALENSINOBASICO
' ReSharper restore CheckNamespace
	
    <Serializable()> _
    Public Class ProfessorSintesesAvaliacaoIntercalarCollection
        Inherits ActiveList(Of ProfessorSintesesAvaliacaoIntercalar, ProfessorSintesesAvaliacaoIntercalarCollection)

		Public Sub New()
		End Sub

		Public Function Filter() As ProfessorSintesesAvaliacaoIntercalarCollection
			Dim i As Integer
			Dim o As ProfessorSintesesAvaliacaoIntercalar
			' Walks backwards so that Remove does not shift records not yet visited. Only Equals
			' conditions remove records, and the case-insensitive lookup lets FK_Avaliacao match
			' Fk_Avaliacao.
			For i = Me.Count - 1 To 0 Step -1
				o = Me(i)
				For Each w As SubSonic.Where In Me.wheres
					Dim removeItem As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(o, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals compares boxed values, so the types must also
								' match: an Integer 5 does not equal a Long 5.
								If Not Object.Equals(val, w.ParameterValue) Then
									removeItem = True
								End If
						End Select
					End If
					If removeItem Then
						Me.Remove(o)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
End Namespace
