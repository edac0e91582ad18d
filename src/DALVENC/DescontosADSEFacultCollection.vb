' Holds DescontosADSEFacult rows as a SubSonic ActiveList and narrows the loaded rows in memory
' against the collection's Where conditions. Filter reads each condition's column by reflection
' and removes rows that fail from this same list.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALVENC
    <Serializable()> _
    Public Class DescontosADSEFacultCollection
        Inherits ActiveList(Of DescontosADSEFacult, DescontosADSEFacultCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As DescontosADSEFacultCollection

            ' Walks from the end so that removing an item does not shift the ones still to be
            ' checked.
            Dim i As Integer = Me.Count - 1

            While i >= 0
                Dim fcItem As DescontosADSEFacult = Me(i)
                For Each w As Where In Wheres
                    Dim remove As Boolean = False
                    ' The column name is matched against public instance properties, ignoring
                    ' case.
                    Dim propertyValue As PropertyInfo = fcItem.[GetType]().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propertyValue.CanRead Then
                        Dim valueOfItem As Object = propertyValue.GetValue(fcItem, Nothing)
                        ' Only Equals conditions can remove a row; any other comparison leaves it
                        ' in place.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(valueOfItem, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(fcItem)
                        ' One failed condition is enough, so the remaining conditions are skipped
                        ' for this row.
                        Exit For
                    End If
                Next
                i -= 1
            End While
            ' Returns this same list after the removals, not a copy.
            Return Me
        End Function
    End Class
End Namespace
