' Lets a loaded list of RegBioAccaoFormacao records be filtered in memory. An item is kept only
' when, for every Equals condition in Wheres, its property of the same name, ignoring case, equals
' the condition's value.
Imports SubSonic
Namespace LorroTix.DALPESSOAL

''' <summary>
''' Strongly-typed collection for the RegBioAccaoFormacao class.
''' </summary>
<Serializable()> _
Public Class RegBioAccaoFormacaoCollection
    Inherits ActiveList(Of RegBioAccaoFormacao, RegBioAccaoFormacaoCollection)
        Public Function Filter() As RegBioAccaoFormacaoCollection
            ' Walks from the last index down to 0 so that removals do not skip items.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As RegBioAccaoFormacao = Me(i)
                For Each Where As SubSonic.Where In Wheres
                    Dim remove As Boolean = False
                    Dim pInfo As Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        If (pInfo.CanRead) Then
                        Dim val = pInfo.GetValue(item, Nothing)
                     Select Case Where.Comparison
                                            Case Comparison.Equals
                                       ' Object.Equals needs matching boxed types; an Integer
                                       ' never equals a Long.
                                       If (Not Object.Equals(val, Where.ParameterValue)) Then
                                            remove = True
                                        End If
                                        End Select
                    End If

                    If (remove) Then
                        ' Leaves the remaining conditions unchecked once the item is gone.
                        Me.Remove(item)
                        Exit For
                    End If

                Next
            Next
            Return Me
        End Function

End Class


End Namespace
