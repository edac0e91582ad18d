' Typed SubSonic list whose Filter removes, in place, each item failing an Equals condition from
' the inherited wheres collection, then returns the same list.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class ExportacaoMISIDadosPreEscolarCollection
    Inherits ActiveList(Of ExportacaoMISIDadosPreEscolar, ExportacaoMISIDadosPreEscolarCollection)

    Public Function Filter() As ExportacaoMISIDadosPreEscolarCollection
        ' Iterates backwards so removals don't shift indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim [item] As ExportacaoMISIDadosPreEscolar = Me(i)
            For Each t As Where In wheres

                Dim colvalue As Boolean = False

                ' Property lookup ignores the case of the column name.
                Dim propinfo As Reflection.PropertyInfo = [item].GetType().GetProperty(t.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                If propinfo.CanRead Then

                    Dim val As Object = propinfo.GetValue([item], Nothing)

                    ' Only Equals conditions can mark an item; other comparisons keep it.
                    Select Case t.Comparison
                        Case Comparison.Equals

                            If Not Object.Equals(val, t.ParameterValue) Then
                                colvalue = True
                            End If
                    End Select
                End If

                If colvalue Then
                    Me.Remove([item])

                    ' One failed condition is enough, so the remaining conditions are skipped for
                    ' this item.
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function
End Class
End Namespace
