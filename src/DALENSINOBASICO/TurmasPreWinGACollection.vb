' Provides the list type for TurmasPreWinGA records, with an in-memory Filter that walks the list
' backward, drops each item failing an Equals condition in the inherited wheres, and returns the
' same list.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Controller class for TurmasPreWinGA
''' </summary>
<Serializable()> _
Public Class TurmasPreWinGACollection
    Inherits ActiveList(Of TurmasPreWinGA, TurmasPreWinGACollection)
    Public Sub New()
    End Sub
    Public Function Filter() As TurmasPreWinGACollection
        For i As Integer = Me.Count To 1 Step -1
            Dim item As TurmasPreWinGA = Me(i - 1)
            For Each where As Where In Me.wheres
                Dim remove As Boolean = False
                ' The condition's ColumnName must match a public instance property of
                ' TurmasPreWinGA, ignoring case.
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim colvalue As Object = p.GetValue(item, Nothing)
                    ' Any comparison other than Equals leaves the item in place.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(colvalue, where.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
