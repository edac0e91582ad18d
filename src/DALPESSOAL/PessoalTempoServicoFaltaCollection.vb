' Narrows this list in place, keeping only the entities whose properties match every Equals
' condition in the inherited wheres collection. Each property is read by reflection, and the same
' list object is returned, so callers see the removals.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Controlled collection class for PessoalTempoServicoFalta
''' </summary>
<System.Serializable()> _
Public Class PessoalTempoServicoFaltaCollection
    Inherits ActiveList(Of PessoalTempoServicoFalta, PessoalTempoServicoFaltaCollection)
    Public Sub New()
    End Sub
#Region "Filterable"
#Region "Filter"
    Public Function Filter() As PessoalTempoServicoFaltaCollection
        ' Runs from the last index down so that removing an item never shifts the positions still
        ' to be visited; with items 0 to 2, removing item 2 leaves 0 and 1 where they were.
        For index = Me.Count - 1 To 0 Step -1
            Dim item = Me(index)
            For Each column In wheres
                Dim remove As Boolean = False
                Dim propInfo As PropertyInfo = item.GetType.GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case column.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, column.ParameterValue) Then
                                remove = True
                            End If
                        Case Else
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Exit For stops checking the remaining conditions once an item is gone, so
                    ' each item is removed at most once.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
#End Region
#End Region
End Class
End Namespace
