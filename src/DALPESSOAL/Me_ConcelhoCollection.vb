' Holds a list of Me_Concelho records and can narrow it in place. Filter walks the list from the
' end and matches each condition's column name to a property without regard to case. It removes
' any item whose property value fails an Equals condition.
Imports System
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_Concelho class.
''' </summary>
<Serializable()> _
Public Class Me_ConcelhoCollection
    Inherits ActiveList(Of Me_Concelho, Me_ConcelhoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Only Equals conditions remove items; other comparisons keep them. Example: a condition
    ''' CodConc Equals "07" removes an item whose CodConc is "12". Walking backwards keeps the
    ''' unvisited indexes valid after each Remove.
    ''' </summary>
    Public Function Filter() As Me_ConcelhoCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_Concelho = Me(i)
            For Each Where As Where In wheres
                Dim remove As Boolean = False
                Dim itemPropInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If itemPropInfo.CanRead Then
                    Dim propValue As Object = itemPropInfo.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(propValue, Where.ParameterValue) Then remove = True
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' One failing condition is enough, so the remaining conditions for this item
                    ' are skipped.
                    Exit For
                End If

            Next Where
        Next i
        Return Me
    End Function
End Class

End Namespace
