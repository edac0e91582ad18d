' Holds a SubSonic ActiveList of HorarioModulo records and narrows it in place against its stored
' Where conditions. Filter reads each condition's property by reflection, ignoring case, and drops
' items that fail an equality test.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Web
Imports SubSonic

Namespace LorroTix.TORMERIO
#Region "Collection Class"
<Serializable()> _
Public Class HorarioModuloCollection
    Inherits ActiveList(Of HorarioModulo, HorarioModuloCollection)
    Public Sub New()
        MyBase.New()
    End Sub
#Region "Where delegates and Filter"
			Public Function Filter() As HorarioModuloCollection
				' Walking backward keeps the remaining indexes valid as items are removed.
				For index As Integer = Me.Count - 1 To 0 Step -1
					Dim item As HorarioModulo = Me(index)
					For Each column As Where In wheres
						Dim remove As Boolean = False
						Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

						If p.CanRead Then

							Dim objValue As Object = p.GetValue(item, Nothing)
							' Only Equals comparisons are evaluated; other comparison kinds never
							' remove an item.
							Select Case column.Comparison

								Case Comparison.Equals
									If Not Object.Equals(objValue, column.ParameterValue) Then
										remove = True
									End If

							End Select
						End If
						If remove Then

							Me.Remove(item)
							' Once removed, the item's remaining conditions are skipped.
							Exit For
						End If
					Next
				Next
				' Returns this same list, already modified, not a copy.
				Return Me
			End Function
#End Region
End Class
#End Region
End Namespace
