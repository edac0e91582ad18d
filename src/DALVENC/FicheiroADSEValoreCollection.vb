#Region "Namespaces"
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Reflection
#End Region

Namespace LorroTix.DALVENC
''' <summary>
''' Collection of FicheiroADSEValore
''' </summary>
<Serializable()> _
Public Class FicheiroADSEValoreCollection
    Inherits ActiveList(Of FicheiroADSEValore, FicheiroADSEValoreCollection)
    Public Sub New()
        ' do nothing
    End Sub
    
    '''<summary>
    '''This method runs the Filter chain on the collection
    '''</summary>
    '''<remarks>Currently only Equals comparisons are implemented</remarks>
    Public Function Filter() As FicheiroADSEValoreCollection
    
        'loop through the items
        Dim i As Integer
        ' Iterates from the end so that removing an item does not shift the indexes still to be
        ' visited.
        For i = Me.Count - 1 To 0 Step -1
            Dim item As FicheiroADSEValore = Me(i)
            For Each wc As Where In wheres
                Dim removeItem As Boolean = False
                'see if we match the filter
                Dim val As PropertyInfo = item.GetType().GetProperty(wc.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If (val.CanRead) Then
                    Dim columnValue As Object = val.GetValue(item, Nothing)
                    Select Case wc.Comparison
                        Case Comparison.Equals
                            ' Compares the boxed values with Equals, so the types must match. For
                            ' example, Integer 5 does not equal Long 5.
                            If (Not Object.Equals(columnValue, wc.ParameterValue)) Then
                                removeItem = True
                            End If
                    End Select
    
                End If
                If (removeItem) Then
                    Me.Remove(item)
                    ' The item is already removed, so the remaining filters are skipped for it.
                    Exit For
                End If
            Next
        Next
        ' The collection is filtered in place, and this same instance is returned.
        Return Me
    End Function
End Class
End Namespace
