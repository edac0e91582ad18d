' Keeps a list of Config objects and filters it in place. Filter drops each item with a property,
' found by case-insensitive reflection on a condition's column name, that does not equal that
' condition's value. Only Equals conditions take effect, and any other comparison keeps the item.
' The same instance is returned, so calls can be chained.
Imports System
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALVENC
#Region "Collection Class"
    '''<summary>
    ''' A collection of Config objects
    '''</summary>
    <Serializable> _
    Public Class ConfigCollection
        Inherits ActiveList(Of Config, ConfigCollection)
#Region " .ctors and Default Settings "
        ''' <summary>
        ''' Creates a new <see cref="ConfigCollection"/> instance.
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "Filter Helpers"
        '''<summary>
        ''' Filter the collection based on the inline filter
        '''</summary>
        Public Function Filter() As ConfigCollection
            ' Walks backward so each removal leaves the indexes still to visit unchanged; with
            ' three items, removing index 2 leaves 1 and 0 in place.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Config = (Me(i))
                For Each wh As Where In wheres
                    ' Becomes True only when a condition fails, which marks the item for removal.
                    Dim colValue As Boolean = False
                    'get a value for the specified column.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim compareTo As Object = prop.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals treats two Nothing values as equal, so a null
                                ' property matches a Nothing parameter.
                                If Not (Object.Equals(compareTo, wh.ParameterValue)) Then
                                    colValue = True
                                End If
                        End Select
                    End If
                    If colValue Then
                        Me.Remove(item)
                        ' Stops at the first failing condition, since the item has already been
                        ' removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

#End Region


    End Class
#End Region
End Namespace
