' Narrows a loaded collection in place by dropping each row whose properties, looked up by column
' name through reflection, fail the collection's stored conditions.
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL

''' <summary>
''' Collection class for the VENCIMENTOS_SUBSIDIO_REFEICAO table.
''' </summary>
<Serializable> _
Public Class VencimentosSubsidioRefeicaoCollection
    Inherits ActiveList(Of VencimentosSubsidioRefeicao, VencimentosSubsidioRefeicaoCollection)

    ''' <summary>
    ''' Mutates and returns this same instance, so calls can be chained; only Equals conditions can
    ''' remove an item, and any other comparison keeps it.
    ''' </summary>
    Public Function Filter() As VencimentosSubsidioRefeicaoCollection

        ' Walking backwards keeps the indices of unvisited items stable when Remove shifts later
        ' elements down.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosSubsidioRefeicao = Me(i)
            For Each Where As Where In wheres
                Dim remove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, Where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough to drop the item, so the remaining conditions
                    ' are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class

End Namespace
