' Removes, in place, every item that fails one of the collection's Equals conditions, reading each
' condition's column as a same-named property by reflection; other comparison kinds never remove
' an item.
#Region "usings"
Imports SubSonic
#End Region

Namespace LorroTix.DALENSINOBASICO
	<Serializable>
	Public Class ExportacaoMISICollection
        Inherits SubSonic.ActiveList(Of ExportacaoMISI, ExportacaoMISICollection)

        Public Function Filter() As ExportacaoMISICollection
            ' Walking backwards keeps the indexes of unvisited items valid after Remove shifts
            ' later items down.
            For i As Integer = Count - 1 To 0 Step -1
                Dim item As ExportacaoMISI = Me(i)
                For Each where As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    Dim testVal As System.Reflection.PropertyInfo = item.GetType.GetProperty(where.ColumnName)

                    If testVal.CanRead Then
                        Dim val As Object = testVal.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once removed, the item's remaining conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same, now-filtered instance, allowing chained calls.
            Return Me
        End Function

    End Class
End Namespace
