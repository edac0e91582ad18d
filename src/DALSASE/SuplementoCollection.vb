' Holds a list of Suplemento records and narrows it in place against the list's Wheres conditions,
' resolving each condition to a public property by reflection.
Imports SubSonic

Namespace LorroTix.DALSASE

<System.Serializable()> _
Public Class SuplementoCollection
    Inherits ActiveList(Of Suplemento, SuplementoCollection)

    Public Sub New()
    End Sub

#Region "..filter.."
    ''' <summary>
    ''' Drops every item whose property fails any equality condition in Wheres. It changes this list
    ''' itself and returns the same instance.
    ''' </summary>
    Public Function Filter() As SuplementoCollection


        ' Walking from the end keeps the indexes not yet visited valid as items are removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Suplemento = Me(i)
            'chek to see if this item should be filtered
            For Each where As Where In Wheres
                Dim remove As Boolean = False
                ' The lookup ignores case, so a column name such as "PK_x" still finds a property
                ' named Pk_x.
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals is evaluated. Any other comparison never removes an item.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once an item fails one condition it is gone, so the remaining conditions are
                    ' skipped for it.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
#End Region

End Class

End Namespace
