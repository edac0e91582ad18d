' Wraps SubSonic's ActiveList for Passe records and adds Filter, which removes in place every item
' that fails any Equals condition in wheres and returns the same collection.
Imports SubSonic

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Collection wrapper for Passe class.
    ''' </summary>
    <System.Serializable()> _
    Public Class PasseCollection
        Inherits ActiveList(Of [Passe], PasseCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Remove all items that do not match where conditions.
        ''' </summary>
        Public Function Filter() As PasseCollection
            ' Walking backward keeps the indexes of items not yet visited valid as items are
            ' removed.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim [pass] As [Passe] = Me(i)
                For Each condition As Where In wheres
                    Dim shouldRemove As Boolean = False
                    ' The property is looked up by name, ignoring case. Comparison kinds other
                    ' than Equals never remove an item.
                    Dim prop As Reflection.PropertyInfo = [pass].GetType().GetProperty(condition.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim propValue As Object = prop.GetValue([pass], Nothing)
                        Select Case condition.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares boxed values by type as well as value, so
                                ' an Integer 5 does not equal a Long 5.
                                If Not Object.Equals(propValue, condition.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        ' Exit For stops checking further conditions once the item is removed.
                        Me.Remove([pass])
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
