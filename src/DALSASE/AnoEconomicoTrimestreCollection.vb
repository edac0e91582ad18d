' Filters an AnoEconomicoTrimestre list in memory against the collection's stored where
' conditions, finding each condition's property by reflection and removing items that fail.
Imports SubSonic
Imports System.Data.Common
Imports System.Reflection
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the AnoEconomicoTrimestre class.
''' </summary>
<Serializable()>
Public Class AnoEconomicoTrimestreCollection
    Inherits ActiveList(Of AnoEconomicoTrimestre, AnoEconomicoTrimestreCollection)

    Public Function Filter() As AnoEconomicoTrimestreCollection

        ' Walks the list backwards, so removing the current item leaves the indexes of items not
        ' yet visited unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AnoEconomicoTrimestre = Me(i)

            For Each wh As Where In wheres
                Dim found As Boolean = False
                ' Looks up the property by column name, ignoring case, among public instance
                ' members.
                Dim compareTo As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If compareTo.CanRead Then
                    Dim val As Object = compareTo.GetValue(item, Nothing)

                    ' Only Equals comparisons are evaluated. A condition using any other
                    ' comparison never removes an item.
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                found = True
                            End If

                    End Select
                End If

                ' One failed condition is enough to remove the item, so the remaining conditions
                ' are skipped.
                If found Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me

    End Function

End Class

End Namespace
