' Filters the loaded VencAssistFamiliarFalta records in place against the list's Where conditions,
' reading each condition's column as a record property by reflection.
Imports SubSonic
Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the VencAssistFamiliarFalta class.
''' </summary>
<Serializable()> _
Public Class VencAssistFamiliarFaltaCollection
    Inherits ActiveList(Of VencAssistFamiliarFalta, VencAssistFamiliarFaltaCollection)

    Public Sub New()

    End Sub

    Public Function Filter() As VencAssistFamiliarFaltaCollection
        ' Walks backwards so that removing the current record does not shift indexes still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim rec As VencAssistFamiliarFalta = Me(i)

            For Each wc As Where In Me.wheres
                Dim found As Boolean = False

                ' The property lookup ignores case when matching the column name.
                Dim prop As System.Reflection.PropertyInfo = rec.GetType().GetProperty(wc.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(rec, Nothing)

                    ' Only Equals conditions remove records; other comparison kinds never do.
                    Select Case wc.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wc.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If

                If found Then
                    Me.Remove(rec)
                    ' One failed condition is enough to drop the record, so its remaining
                    ' conditions are skipped.
                    Exit For
                End If

            Next

        Next

        ' Returns this same, now reduced, instance.
        Return Me
    End Function

End Class

End Namespace
