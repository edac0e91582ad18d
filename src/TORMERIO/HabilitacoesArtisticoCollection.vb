' Filters the list in place against its stored where conditions: reflection reads each condition's
' named property, and an item is removed when an Equals condition does not match; other comparison
' kinds never remove items.
Imports SubSonic

Namespace LorroTix.TORMERIO
'''<summary>
''' Strongly-typed collection for the HabilitacoesArtistico class.
''' </summary>
<Serializable()> _
Public Class HabilitacoesArtisticoCollection
    Inherits ActiveList(Of HabilitacoesArtistico, HabilitacoesArtisticoCollection)

    Public Function Filter() As HabilitacoesArtisticoCollection

        ' Walks backward so removing the current item leaves unchecked indexes unchanged.
        Dim i As Integer = Me.Count - 1
        Do While i >= 0
            Dim item As HabilitacoesArtistico = Me(i)
            For Each colWhere As Where In Me.wheres
                Dim remove As Boolean = False

                ' ColumnName must match a public HabilitacoesArtistico property name, ignoring case.
                Dim p As System.Reflection.PropertyInfo = item.GetType.GetProperty(colWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim value As Object = p.GetValue(item, Nothing)
                    Select Case colWhere.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by value, and Nothing matches
                            ' only Nothing.
                            If Not Object.Equals(value, colWhere.ParameterValue) Then
                                remove = True
                            End If
                        Case Else

                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Later conditions are skipped once the item is gone.
                    Exit For
                End If
            Next
            i -= 1
        Loop

        ' Returns this same, now reduced, list.
        Return Me
    End Function

End Class

End Namespace
