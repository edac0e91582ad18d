' Strongly typed list of ExpMinFinancasSuplemento records. Its Filter applies the list's
' accumulated where clauses to items already loaded in memory, reading each item's properties
' through reflection.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the ExpMinFinancasSuplemento class.
''' </summary>
<Serializable()> _
Public Class ExpMinFinancasSuplementoCollection
     Inherits ActiveList(Of ExpMinFinancasSuplemento, ExpMinFinancasSuplementoCollection)
    
    Public Sub New()
	
	End Sub
	
	
	Public Function Filter() As ExpMinFinancasSuplementoCollection
	    ' Walks backward so that removing an item does not skip the next one. An item is dropped
	    ' on the first Equals clause whose property, matched by name without regard to case,
	    ' differs from the clause value. Other comparison kinds keep the item.
	    For i As Integer = Count - 1 To 0 Step -1
	        Dim item As ExpMinFinancasSuplemento = Me(i)
    		
	        For Each _where As Where In wheres
	            Dim cmp As Comparison = _where.Comparison
	            Dim val As Boolean = False
	            Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(_where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
		    
	            If propInfo.CanRead Then
	                Dim value As Object = propInfo.GetValue(item, Nothing)
	                Select Case cmp
	                    Case Comparison.Equals
	                        If Not Object.Equals(value, _where.ParameterValue) Then val = True
	                End Select
                End If
		    
	            If val Then
			        Me.Remove(item)
					Exit For
	            End If
	        Next
	    Next
		Return Me
	End Function
	
End Class


End Namespace
