' Adds an in-memory Filter to the SubSonic list of ParagemAutocarro records, applying the
' collection's Equals conditions to items already loaded.
Imports System
Imports System.ComponentModel.DataAnnotations
Imports System.Text.RegularExpressions
Imports System.Data
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Collection of ParagemAutocarro
''' </summary>
<Serializable()> _
Public Class ParagemAutocarroCollection
    Inherits ActiveList(Of ParagemAutocarro, ParagemAutocarroCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As ParagemAutocarroCollection
        ' Walks from the last index down, so removing an item never shifts an index that is still
        ' to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item = Me(i)
            For Each wheres As Where In Me.wheres
                Dim match As Boolean = False
                ' Looks up the property named by each condition's column among the public instance
                ' properties, ignoring case.
                Dim propertyInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(wheres.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propertyInfo.CanRead Then
                    Dim property_value = propertyInfo.GetValue(item, Nothing)

                    ' Only Equals conditions are checked. An item is removed at the first one
                    ' whose value differs, and other comparison kinds never remove anything.
                    Select Case wheres.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not (Object.Equals(property_value, wheres.ParameterValue)) Then
                                match = True
                            End If
                            Exit Select
                    End Select
                End If
                If match Then
                    Me.Remove(item)

                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
