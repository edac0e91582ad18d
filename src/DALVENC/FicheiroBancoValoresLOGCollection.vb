' Holds FicheiroBancoValoresLOG records in a SubSonic ActiveList and narrows an already loaded
' list in place, keeping only items whose property values equal each stored Equals condition.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders

Namespace LorroTix.DALVENC
	
	''' <summary>
	''' A class which represents the FicheiroBancoValoresLOG table in the SBPII_VENC Database.
	''' </summary>
	<Serializable>
	Public Class FicheiroBancoValoresLOGCollection
		Inherits ActiveList(Of FicheiroBancoValoresLOG, FicheiroBancoValoresLOGCollection)
		
        
        
        ' CONSTRUCTOR
        
        Public Sub New()
        End Sub
		
		''' <summary>
		''' Mutates and returns this same collection rather than a copy; conditions other than
		''' Equals never remove an item.
		''' </summary>
		Public Function Filter() As FicheiroBancoValoresLOGCollection
            ' Walks backwards so removing item i does not shift indexes still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FicheiroBancoValoresLOG = Me(i)
                For Each whereSpec As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Matches the condition's column name to a public instance property, ignoring
                    ' case.
                    Dim [property] As System.Reflection.PropertyInfo = item.GetType.GetProperty(whereSpec.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If [property].CanRead Then
                        Dim value As Object = [property].GetValue(item, Nothing)
                        Select Case whereSpec.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, whereSpec.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the item's remaining conditions are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
        
	End Class
	
End Namespace
