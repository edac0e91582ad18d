' A SubSonic typed list of GrupoEscalao records whose Filter method prunes the loaded items in
' memory against the list's own Where conditions.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALPESSOAL

''' <summary>
''' Strongly-typed collection for the GrupoEscalao class.
''' </summary>
<Serializable()> _
Public Class GrupoEscalaoCollection
    Inherits ActiveList(Of GrupoEscalao, GrupoEscalaoCollection)

    ''' <summary>
    ''' Keeps only items equal on every Equals condition, matching property names ignoring case; it
    ''' walks backwards so removals skip nothing, and returns the same, shortened list.
    ''' </summary>
    Public Function Filter() As GrupoEscalaoCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As GrupoEscalao = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim compare As Boolean = False
                Dim pi As PropertyInfo = item.GetType.GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then compare = True

                    End Select
                End If

                If compare Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
