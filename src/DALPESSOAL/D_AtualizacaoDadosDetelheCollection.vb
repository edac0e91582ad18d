' Provides a list of D_AtualizacaoDadosDetelhe records that can be narrowed in memory. Filter
' removes every item that fails one of the list's Equals conditions, comparing values read from
' the matching public property by reflection.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable>
Public Class D_AtualizacaoDadosDetelheCollection
    Inherits ActiveList(Of D_AtualizacaoDadosDetelhe, D_AtualizacaoDadosDetelheCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As D_AtualizacaoDadosDetelheCollection

        ' Walks backwards so that removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item = Me(i)

            For Each where As SubSonic.Where In Me.wheres

                Dim remove As Boolean = False

                ' The property is found by column name, ignoring case.
                Dim pi = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then

                    Dim val = pi.GetValue(item, Nothing)

                    ' Only Equals conditions can remove an item; any other comparison keeps it.
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals

                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If

                    End Select

                End If

                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough to remove an item, so the remaining
                    ' conditions are skipped.
                    Exit For

                End If


            Next

        Next
        Return Me

    End Function

End Class
End Namespace
