' Removes items from a SubSonic active list, in place, when their properties fail the list's
' stored where conditions. It matches each condition to a property by name through reflection.
Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the VencimentosOutrosAbono class.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosOutrosAbonoCollection
        Inherits SubSonic.ActiveList(Of VencimentosOutrosAbono, VencimentosOutrosAbonoCollection)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Returns this same instance after pruning it, so calls can be chained; it does not return
        ''' a new collection.
        ''' </summary>
        Public Function Filter() As VencimentosOutrosAbonoCollection
            ' Walks from the last index down so that removing an item never shifts the items still
            ' waiting to be checked.
            Dim itemIndex As Int32 = Me.Count - 1
            While itemIndex >= 0
                Dim tObj As VencimentosOutrosAbono = Me(itemIndex)

                For Each where As SubSonic.Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    Dim prop As Reflection.PropertyInfo = tObj.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If prop.CanRead Then
                        Dim columnValue As Object = prop.GetValue(tObj, Nothing)
                        ' Only Equals comparisons are evaluated; any other comparison type leaves
                        ' the item in place.
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(columnValue, where.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(tObj)
                        ' One failed condition is enough to drop the item, so the remaining
                        ' conditions are skipped.
                        Exit For
                    End If
                Next
                itemIndex -= 1
            End While

            Return Me
        End Function

    End Class

End Namespace
