' Narrows a list of RenovacaoMatricula10ano records in place by dropping records whose properties
' fail the stored Equals conditions.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Collection of RenovacaoMatricula10ano
''' </summary>
<Serializable()> _
Public Class RenovacaoMatricula10anoCollection
    Inherits ActiveList(Of RenovacaoMatricula10ano, RenovacaoMatricula10anoCollection)

    Public Sub New()
    End Sub

#Region "Quick Filters"

    Public Function Filter() As RenovacaoMatricula10anoCollection
        Dim i As Integer

        ' Walks from the end so removals never shift indices still to be visited.
        For i = Me.Count - 1 To 0 Step -1
            Dim obj As RenovacaoMatricula10ano = Me(i)
            For Each w As Where In wheres
                Dim shouldRemove As Boolean = False
                ' Matches the column name to a public instance property, ignoring case.
                Dim prop As System.Reflection.PropertyInfo = obj.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(obj, Nothing)
                    ' Only Equals conditions can drop a record; other comparisons keep it.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then shouldRemove = True

                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(obj)
                    ' Stops checking once the record is removed, so it is removed once.
                    Exit For
                End If
            Next
        Next
        ' Returns this same shortened list, not a copy.
        Return Me
    End Function

#End Region

End Class
End Namespace
