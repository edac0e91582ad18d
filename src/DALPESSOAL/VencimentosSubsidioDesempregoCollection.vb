' Holds a loaded list of VencimentosSubsidioDesemprego records and narrows it in memory using the
' Where conditions stored in wheres. Filter removes items in place and returns the same list, so
' calls can be chained.
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the VencimentosSubsidioDesemprego class.
    ''' </summary>
    Partial Public Class VencimentosSubsidioDesempregoCollection
        Inherits ActiveList(Of VencimentosSubsidioDesemprego, VencimentosSubsidioDesempregoCollection)
        Public Sub New()

        End Sub

        ' Apply the filters in wheres to the loaded items
        Public Function Filter() As VencimentosSubsidioDesempregoCollection
            ' Loop through items backward, otherwise removing an item messes up the index
            For i As Integer = Me.Count - 1 To 0 Step -1
                ' An item is removed as soon as one condition fails, and the inner loop then
                ' exits, so all conditions must pass for an item to stay.
                Dim item As VencimentosSubsidioDesemprego = Me(i)
                For Each wh As Where In wheres
                    Dim remove As Boolean = False
                    ' The property is looked up by the condition's column name with case ignored,
                    ' so FK_Vencimento matches a property named Fk_Vencimento.
                    Dim propinfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If propinfo.CanRead Then
                        Dim colValue As Object = propinfo.GetValue(item, Nothing)
                        ' Only Equals conditions are checked; a condition with any other
                        ' comparison never removes an item.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values, so an Integer 5 compared
                                ' with a Long 5 counts as unequal.
                                If Not Object.Equals(colValue, wh.ParameterValue) Then
                                    remove = True
                                End If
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
