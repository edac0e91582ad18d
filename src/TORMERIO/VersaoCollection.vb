' Holds Versao records and can prune itself in memory using the collection's Equals where clauses,
' matched to Versao properties by reflection.
Imports SubSonic

Namespace LorroTix.TORMERIO
	''' <summary>
	''' Strongly-typed collection for the Versao class.
	''' </summary>
    <Serializable()> _
    Public Class VersaoCollection
        Inherits ActiveList(Of Versao, VersaoCollection)

		Public Sub New()
		End Sub

       ''' <summary>
       ''' Walks the list from the last index down, so a removal never shifts an index still to be
       ''' visited. An item is removed as soon as one Equals clause differs from its property value.
       ''' Other comparison kinds never remove an item.
       ''' </summary>
       Public Function Filter() As VersaoCollection
			For i As integer = Me.Count - 1 to 0 Step -1
				Dim versao As Versao = Me(i)
				
				
		For Each w As Subsonic.Where In Me.wheres
			Dim bRemove = False
			Dim pi = versao.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
			' A column named like its class, such as Versao, is the property VersaoX.
			If pi Is Nothing Then pi = versao.GetType.GetProperty(w.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
			If pi.CanRead Then
				Dim val = pi.GetValue(versao, nothing)
				select case w.Comparison
					Case Comparison.Equals
						If Not Object.Equals(val, w.ParameterValue) Then
							bRemove = True
						End If
				end select
			End If
			If bRemove Then
				Me.Remove(versao)
				' Leaves the clause loop once the item is gone, so it is not removed twice.
				Exit For
			End If
		 Next
	       Next
	       return Me
      End Function


	End Class

End Namespace
