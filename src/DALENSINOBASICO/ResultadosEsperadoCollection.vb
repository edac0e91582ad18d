' Holds ResultadosEsperado records as a typed list and can prune it in memory against the list's
' where conditions, removing each item whose named property fails a condition.
Option Strict Off
Imports System
Imports System.Collections.Generic
Imports LorroTix
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data

Namespace LorroTix.DALENSINOBASICO
#Region "ResultadosEsperadoCollection"

	''' <summary>
	''' Strongly-typed collection for the ResultadosEsperado class.
	''' </summary>
  
    <Serializable()>
    Public Class ResultadosEsperadoCollection
        Inherits ActiveList(Of ResultadosEsperado, ResultadosEsperadoCollection)
		
        Public Sub New()
        End Sub
		
		Public Function Filter() As ResultadosEsperadoCollection
    
            ' Walks from the last index down to 0, so removing an item does not shift the items
            ' still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ResultadosEsperado = Me(i)
                For Each wh As Where In wheres
                    Dim compare As Boolean = False
                    ' Each condition's ColumnName is looked up as a property name on the item
                    ' through reflection.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Only Equals conditions are checked, using Object.Equals. A value
                                ' of a different boxed type does not match, and the item is
                                ' removed.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    compare = True
                                End If
                        End Select
                    End If
    
                    If compare Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
    
            Next
            ' Returns the same list, now pruned in place, rather than a new collection.
            Return Me
        End Function
		
    End Class
    
#End Region

End Namespace
