' Holds a list of AreaParametroCurriculoDisciplina records in a SubSonic ActiveList. Filter
' removes, in memory, the items that fail the list's Equals where-clauses. It finds each clause's
' property by reflection on the column name, ignoring case, and returns the same list after
' changing it.
Option Explicit On 
Option Strict On

Imports SubSonic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports SubSonic.SqlGeneration


Namespace LorroTix.DALENSINOBASICO

<Serializable()> _
Public Class AreaParametroCurriculoDisciplinaCollection
    Inherits ActiveList(Of AreaParametroCurriculoDisciplina, AreaParametroCurriculoDisciplinaCollection)
	 
	#Region ".ctors"

	Public Function Filter() As  AreaParametroCurriculoDisciplinaCollection
        ' Walks backwards, so removing an item does not shift the items not yet visited. Exit For
        ' stops checking an item once it has been removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AreaParametroCurriculoDisciplina = Me(i)
            For Each col As Where In  Me.wheres
                Dim removeItem As Boolean = False
                Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pInfo.CanRead Then
                    Dim Value As Object = pInfo.GetValue(item, Nothing)
                    ' Only Equals clauses can remove an item. Any other comparison is ignored, so
                    ' those items are kept. For example, an item whose value is 3 under an Equals
                    ' clause of 5 is removed.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(Value, col.ParameterValue) Then
                                removeItem = True
                            End If
                        Case Else

                    End Select
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                End If
            Next
        Next
        Return Me
    End Function
	#End Region	
	
	#Region "IEnumerable<AreaParametroCurriculoDisciplina> Members"

    
	#End Region
	
		    
End Class
End Namespace
