' A strongly typed SubSonic list of TempoServicoFaltaApagadaDC records whose Filter method prunes
' items that are already loaded, in memory, against the list's where conditions. Each condition's
' column name is matched to a public instance property by reflection, ignoring case.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the TempoServicoFaltaApagadaDC class.
''' </summary>
<Serializable()> _
Public Class TempoServicoFaltaApagadaDCCollection
    Inherits ActiveList(Of TempoServicoFaltaApagadaDC, TempoServicoFaltaApagadaDCCollection)
	Public Sub New()
     
	End Sub
	
	
	''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>TempoServicoFaltaApagadaDCCollection</returns>
    Public Function Filter() As TempoServicoFaltaApagadaDCCollection
        ' Walks from the last item to the first, so removing an item does not shift the indexes
        ' still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TempoServicoFaltaApagadaDC = Me(i)
            For Each Where As SubSonic.Where In wheres
                Dim shouldRemove As Boolean = False
                Dim prop As PropertyInfo = item.GetType().GetProperty(Where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    ' Only Equals comparisons can remove an item; an item tested by any other
                    ' comparison is kept. For example, a condition that a property equals 3
                    ' removes an item whose property holds 4.
                    Select Case Where.Comparison
                    
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                shouldRemove = True
                            End If
                    	    
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' Stops testing further conditions once the item is gone.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance, changed in place.
        Return Me
    End Function
   
End Class

End Namespace
