' Holds the SubSonic list type for Me_AutonomiaPedagogica rows, whose Filter method prunes loaded
' rows in memory.
Imports System
Imports System.Collections.Generic

Imports SubSonic

Namespace LorroTix.DALVENC
    #Region "Me_AutonomiaPedagogicaCollection"
    
    <Serializable> _
    Public Class Me_AutonomiaPedagogicaCollection
        Inherits ActiveList(Of Me_AutonomiaPedagogica, Me_AutonomiaPedagogicaCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each row is checked against the inherited wheres. A row is removed when an Equals
        ''' condition fails by Object.Equals. Other comparisons never remove a row. The list
        ''' returned is the same list, not a copy.
        ''' </summary>
        Public Function Filter() As Me_AutonomiaPedagogicaCollection
            Dim i As Integer
            ' Iterating backward keeps the indices still to be visited valid after a removal.
            For i = Me.Count - 1 To 0 Step -1
                Dim item As Me_AutonomiaPedagogica = Me(i)
                For Each wh As Where In wheres
                    Dim doRemove As Boolean = False
                    
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        
                        Select Case wh.Comparison
                            
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    doRemove = True
                                End If
                            
                        End Select
                    End If
                    
                    If doRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                    
                Next
            Next
            Return Me
        End Function

    End Class

    #End Region
	
End Namespace
