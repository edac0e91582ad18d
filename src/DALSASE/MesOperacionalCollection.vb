' Supplies the list type for MesOperacional records, with a Filter method that trims the loaded
' items in place by equality conditions.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the MesOperacional class.
	''' </summary>
    <Serializable()> _
	Public Class MesOperacionalCollection
        Inherits ActiveList(Of MesOperacional, MesOperacionalCollection)
		Public Sub New()
		End Sub
		
    
    	''' <summary>
    	''' Removes in place every item that fails any Equals condition from the base's where list
    	''' and returns the same list; other comparison types are not checked.
    	''' </summary>
    	Public Function Filter() As MesOperacionalCollection
            ' Walks backward so that removals do not shift items still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As MesOperacional = Me(i)
                For Each colvalue As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The property lookup here is case-sensitive, so the where column name must
                    ' match the property name exactly.
                    Dim val As Reflection.PropertyInfo = item.GetType().GetProperty(colvalue.ColumnName)
                    If val.CanRead Then
                        Dim testVal As Object = val.GetValue(item, Nothing)
                        Select Case colvalue.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(testVal, colvalue.ParameterValue) Then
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
