' Typed SubSonic list of FacturaDeRequisicaoPorSinistro records that filters its loaded items in
' place against its Where conditions, reading each named property by reflection.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	<Serializable> _
	Public Class FacturaDeRequisicaoPorSinistroCollection
		Inherits ActiveList(Of FacturaDeRequisicaoPorSinistro, FacturaDeRequisicaoPorSinistroCollection)
		
		Public Sub New()
		
		End Sub
		
		Public Function Filter() As FacturaDeRequisicaoPorSinistroCollection
			Dim i As Integer = Me.Count - 1
			' Walks downward so removals never shift indexes still to visit.
			Do Until i < 0
				Dim item As FacturaDeRequisicaoPorSinistro = Me(i)
				For Each w As Where In wheres
					Dim match As Boolean = False
					Dim p As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
					If p.CanRead Then
						Dim val As Object = p.GetValue(item, Nothing)
						Select Case w.Comparison
							Case SubSonic.Comparison.Equals
								' Only Equals conditions act: an item differing from any one is
								' removed, so survivors match all of them.
								If Not Object.Equals(val, w.ParameterValue) Then
									match = True
								End If
						End Select
					End If
					If match Then
						Remove(item)
						Exit For
					End If
				Next
				i -= 1
			Loop
			' Returns the pruned collection itself, allowing chaining.
			Return Me
		End Function
		
		
	End Class
End Namespace
