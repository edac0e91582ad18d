' Holds LinhaMatriculaUfcd records as a SubSonic ActiveList and adds Filter, which prunes the list
' in place against its wheres and returns the same instance.
Imports SubSonic

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the LinhaMatriculaUfcd class.
''' </summary>
<Serializable()> _
Public Class LinhaMatriculaUfcdCollection
    Inherits ActiveList(Of LinhaMatriculaUfcd, LinhaMatriculaUfcdCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As LinhaMatriculaUfcdCollection
        ' Runs from the last index down so removals never shift unvisited items. An item goes as
        ' soon as one Equals condition fails, and other comparisons never remove anything.
        Dim i As Integer = Me.Count() - 1

        Do While (i > -1)
            Dim o As LinhaMatriculaUfcd = Me(i)
            For Each w As Where In wheres
                Dim bDelete As Boolean = False

                Dim propinfo As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName)
                If propinfo.CanRead Then
                    Dim val As Object = propinfo.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                bDelete = True
                            End If
                    End Select
                End If

                If bDelete Then
                    Me.Remove(o)
                    Exit For
                End If
            Next
            i -= 1
        Loop

        Return Me
    End Function


End Class

End Namespace
