' Holds a loaded list of FModulare records and can prune it in memory against the list's where
' conditions. Filter reads each condition's column as a property by reflection, drops items that
' fail an equality test, and returns the same list.
Imports System.Data
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALFormacoes
    <Serializable()> _
    Public Class FModulareCollection
        Inherits ActiveList(Of FModulare, FModulareCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes items in place. Walking from the end keeps the not-yet-visited indexes valid
        ''' after a removal. For example, with values 5, 7, 5 and one Equals-5 condition, i=2 and
        ''' i=0 stay and i=1 is removed.
        ''' </summary>
        Public Function Filter() As FModulareCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim loadedObject As FModulare = Me(i)
                For Each whereCondition As Where In wheres
                    Dim removeItem As Boolean = False
                    ' Because IgnoreCase is set, a column name that differs only in letter case
                    ' still matches a public instance property.
                    Dim prop As PropertyInfo = loadedObject.GetType().GetProperty(whereCondition.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim keyValue As Object = prop.GetValue(loadedObject, Nothing)
                        Select Case whereCondition.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares runtime types, so a boxed Integer 5
                                ' and a Long 5 count as different and the item is removed.
                                If Not Object.Equals(keyValue, whereCondition.ParameterValue) Then
                                    removeItem = True
                                End If
                            ' Comparisons other than Equals never remove an item.
                            Case Else
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(loadedObject)
                        ' Once an item is removed, it is not tested against the remaining
                        ' conditions.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
