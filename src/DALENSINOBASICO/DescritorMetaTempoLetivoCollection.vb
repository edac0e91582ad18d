' Strongly typed SubSonic list of DescritorMetaTempoLetivo records, whose Filter method removes
' items in memory when they fail the list's equality conditions.
Imports SubSonic
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the DescritorMetaTempoLetivo class.
''' </summary>
<Serializable()> _
Public Class DescritorMetaTempoLetivoCollection
    Inherits ActiveList(Of DescritorMetaTempoLetivo, DescritorMetaTempoLetivoCollection)

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Walks the list backwards, so removing an item never shifts the index of one not yet visited.
    ''' Each Where names a property, looked up by reflection with case ignored. Only Equals
    ''' comparisons can remove an item; other comparisons keep it. Returns this same list, now
    ''' reduced.
    ''' </summary>
    Public Function Filter() As DescritorMetaTempoLetivoCollection

        For i As Integer = Me.Count - 1 To 0 Step -1

            Dim item = Me(i)

            For Each w As Where In wheres

                Dim shouldDelete As Boolean = False

                ' w.ColumnName must equal a public property name, ignoring case.
                Dim pi = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(value, w.ParameterValue) Then
                                shouldDelete = True
                            End If
                        Case Else

                    End Select
                End If

                If shouldDelete Then
                    Me.Remove(item)
                    ' Stops at the first failing condition, so the item is not removed twice.
                    Exit For
                End If

            Next

        Next

        Return Me

    End Function

End Class
End Namespace
