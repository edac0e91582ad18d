' Filters an already loaded list of VencSubsidioFamiliar rows in memory against the list's stored
' where conditions. Each condition's column is read from the item by reflection, and a failed
' equality test removes the item.
Imports System.Collections.ObjectModel
Imports System.Linq.Expressions
Imports SubSonic

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Collection class for the Venc_subsidio_familiar table.
    ''' </summary>
    <System.Serializable> _
    Public Class VencSubsidioFamiliarCollection
        Inherits ActiveList(Of VencSubsidioFamiliar, VencSubsidioFamiliarCollection)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>VencSubsidioFamiliarCollection</returns>
        Public Function Filter() As VencSubsidioFamiliarCollection
            ' Walking backward means a removal never shifts items that are still to be checked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencSubsidioFamiliar = Me(i)
                For Each column As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Matching ignores case, so a column name finds its property whatever its
                    ' casing.
                    Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; any other comparison keeps
                        ' it.
                        Select Case column.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals treats two Nothing values as equal.
                                If Not Object.Equals(val, column.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the remaining conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            ' The same list is returned, changed in place, not a copy.
            Return Me
        End Function
        
    End Class
    
End Namespace
