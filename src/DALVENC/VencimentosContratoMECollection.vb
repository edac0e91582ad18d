' Strongly typed SubSonic collection of VencimentosContratoME. Its Filter method removes items in
' place when they fail Equals conditions from the inherited wheres list, matching each condition
' to a public property by name, ignoring case.
Imports SubSonic

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the VencimentosContratoME class.
''' </summary>
<Serializable> _
Public Class VencimentosContratoMECollection
    Inherits ActiveList(Of VencimentosContratoME, VencimentosContratoMECollection)

    Public Sub New()
    End Sub

    Public Function Filter() As VencimentosContratoMECollection
        ' Iterates backwards so removing an item leaves the indices of unchecked items unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosContratoME = Me(i)
            For Each condition As Where In wheres
                Dim shouldRemove As Boolean = False
                Dim val As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If val.CanRead Then
                    Dim testValue = val.GetValue(item, Nothing)
                    ' Only Equals comparisons can mark an item for removal, and other comparison
                    ' kinds keep it.
                    Select Case condition.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(testValue, condition.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' One failed condition is enough, so the remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns this same instance, which allows chaining.
        Return Me
    End Function

End Class

End Namespace
