' Holds a list of MunicipioExpFaltasLOG records through SubSonic's ActiveList base class. It can
' narrow the loaded list in memory against the base class's where conditions, removing items that
' fail an Equals condition.
Option Strict On
Option Explicit On


Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the MunicipioExpFaltasLOG class.
    ''' </summary>
    <Serializable()> _
    Public Class MunicipioExpFaltasLOGCollection
        Inherits ActiveList(Of MunicipioExpFaltasLOG, MunicipioExpFaltasLOGCollection)
        Public Sub New()
        End Sub
        
        Public Function Filter() As MunicipioExpFaltasLOGCollection
            ' Walks from the last index down, so removing an item cannot shift items not yet
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As MunicipioExpFaltasLOG = Me(i)
                For Each wh As Where In Me.wheres
        
                    Dim removeItem As Boolean = False
                    ' Matches the condition's column name to a public instance property, ignoring
                    ' case. Only Equals comparisons are tested, so conditions of any other
                    ' comparison kind keep the item.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
        
                    If removeItem Then
                    'if this item is to be removed
                        Me.Remove(item)
                        ' The item has already been removed, so its remaining conditions are
                        ' skipped.
                        Exit For
                    End If
        
                Next
            Next
            ' Returns this same collection, now filtered in place.
            Return Me
        End Function
        
    End Class ' End Class MunicipioExpFaltasLOGCollection

End Namespace
