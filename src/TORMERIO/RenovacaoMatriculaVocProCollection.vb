' Removes records from this in-memory list when a property value fails one of the list's Equals
' conditions, reading each named property by reflection. Comparison kinds other than Equals never
' remove a record.
Imports System.Reflection

Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class RenovacaoMatriculaVocProCollection
            Inherits SubSonic.ActiveList(Of RenovacaoMatriculaVocPro, RenovacaoMatriculaVocProCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As RenovacaoMatriculaVocProCollection
            ' Walking backwards keeps the indices still to be visited valid after a removal.
            For i As Integer = Count - 1 To 0 Step -1
                Dim rec As RenovacaoMatriculaVocPro = Me(i)

                    For Each col As SubSonic.Where In wheres

                    Dim removeRecord As Boolean = False
                    ' Lookup ignores case, so a column name matches its property regardless of
                    ' casing.
                    Dim prop As PropertyInfo = rec.GetType.GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(rec, Nothing)
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals treats two Nothing values as equal, but boxed
                                ' Integer 5 and Long 5 as unequal.
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    removeRecord = True
                                End If
                        End Select
                    End If

                    If removeRecord Then
                        Remove(rec)
                        ' A removed record needs no further condition checks.
                        Exit For
                    End If
                Next
            Next

            ' Returns the same instance, now filtered in place, so calls can chain.
            Return Me
        End Function

End Class
End Namespace
