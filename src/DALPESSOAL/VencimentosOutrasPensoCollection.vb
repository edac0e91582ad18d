' Filters an in-memory list of VencimentosOutrasPenso objects against the Where constraints held
' by the base list, removing items in place and returning the same collection. Only Equals
' constraints remove anything.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosOutrasPenso class.
''' </summary>
<Serializable()> _
Public Class VencimentosOutrasPensoCollection
    Inherits ActiveList(Of VencimentosOutrasPenso, VencimentosOutrasPensoCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As VencimentosOutrasPensoCollection
        Dim i As Integer

        ' Walks from the end so removing an item does not shift the positions still to be visited.
        For i = Me.Count - 1 To 0 Step -1
            Dim obj As VencimentosOutrasPenso = Me(i)
            For Each constraint As Where In wheres
                Dim match As Boolean = False
                ' Finds the property whose name matches the constraint's column name, ignoring
                ' case.
                Dim ptype As Reflection.PropertyInfo = obj.[GetType]().GetProperty(constraint.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If ptype.CanRead Then
                    Dim propVal As Object = ptype.GetValue(obj, Nothing)
                    Select Case constraint.Comparison
                        Case Comparison.Equals
                            ' An item is removed when its value differs from the constraint value;
                            ' any other comparison type leaves it in the list.
                            If Not Object.Equals(propVal, constraint.ParameterValue) Then
                                match = True
                            End If
                            Exit Select
                        Case Else
                            Exit Select
                    End Select
                End If
                If match Then
                    Me.Remove(obj)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
