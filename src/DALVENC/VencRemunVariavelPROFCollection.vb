' Prunes this list of VencRemunVariavelPROF rows in memory, reading each row's property named by
' every stored where condition through reflection and dropping rows that fail.
Imports SubSonic

Namespace LorroTix.DALVENC
<Serializable>
Public Class VencRemunVariavelPROFCollection
    Inherits ActiveList(Of VencRemunVariavelPROF, VencRemunVariavelPROFCollection)

    Public Function Filter() As VencRemunVariavelPROFCollection

        ' Walking from the last index down means a removal never shifts the positions still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As VencRemunVariavelPROF = Me(i)

            For Each where As Where In Me.wheres

                Dim remove = False

                ' Check each property of obj (VencRemunVariavelPROF entity object)
                Dim p As Reflection.PropertyInfo = obj.[GetType]().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then

                    Dim objValue As Object = p.GetValue(obj, Nothing)
                    ' Only the Equals comparison can mark a row for removal; any other comparison
                    ' leaves it kept.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(objValue, where.ParameterValue) Then
                                remove = True
                            End If

                    End Select
                End If

                If remove Then
                    Me.Remove(obj)
                    ' Leaving the condition loop after the first failure keeps a row from being
                    ' removed twice.
                    Exit For
                End If
            Next
        Next

        ' The same instance comes back, already narrowed in place.
        Return Me
    End Function


End Class



End Namespace
