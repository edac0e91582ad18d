' Adds an in-memory filter to a typed list of rows. Filter walks the loaded items, removes any
' whose property values fail the collection's stored Where criteria, and returns the same list.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the Configuraco class.
''' </summary>
<Serializable()> _
Public Class ConfiguracoCollection
    Inherits ActiveList(Of Configuraco, ConfiguracoCollection)


    Public Sub New()
    End Sub

    '''<summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    '''</summary>
    '''<returns>ConfiguracoCollection</returns>
    Public Function Filter() As ConfiguracoCollection
        ' Walks backward so that removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Configuraco = Me(i)
            For Each Where As Where In Me.wheres

                Dim shouldRemove As Boolean = False

                ' Finds the property by the criterion's column name, ignoring case.
                Dim pi As PropertyInfo = item.GetType.GetProperty(Where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals is checked. An item that fails one criterion is removed and its
                    ' remaining criteria are skipped; other comparison types never remove
                    ' anything.
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class
End Namespace
