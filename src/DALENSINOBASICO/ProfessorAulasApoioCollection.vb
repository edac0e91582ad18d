' Holds a list of ProfessorAulasApoio records and adds in-memory filtering. The filter applies the
' list's where conditions to items already loaded and removes each item that fails an equality
' check.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the ProfessorAulasApoio class.
''' </summary>
<Serializable()> _
Public Class ProfessorAulasApoioCollection
    Inherits ActiveList(Of ProfessorAulasApoio, ProfessorAulasApoioCollection)
	Public Sub new()
	End Sub
    Public Function Filter() As ProfessorAulasApoioCollection
        ' Walks backward so that removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ProfessorAulasApoio = Me(i)
            For Each where As SubSonic.Where In Me.wheres
                Dim removeItem As Boolean = False
                ' The property is looked up by where.ColumnName, so the condition's column name
                ' has to match a property name on the item.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName)

                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals comparisons are checked; any other comparison leaves the item in
                    ' the list.
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(value, where.ParameterValue) Then
                                removeItem = True
                            End If
                        Case Else
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' Once an item is removed, its remaining conditions are not tested.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance, now filtered in place, so calls can be chained.
        Return Me
    End Function
End Class
End Namespace
