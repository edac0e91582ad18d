' Gives Area rows a typed SubSonic list whose Filter narrows the already loaded items in place and
' returns the same list. It drops each item whose property value is not equal to an Equals where,
' and checks items from the end down.
Imports SubSonic

Namespace LorroTix.DALFormacoes
    <Serializable()> _
    Public Class AreaCollection
        Inherits ActiveList(Of Area, AreaCollection)

        Public Sub New()
        End Sub
        Public Function Filter() As AreaCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Area = Me(i)
                For Each w As Where In wheres
                    Dim toRemove As Boolean = False
                    ' With no binding flags, this lookup is case-sensitive, so each ColumnName
                    ' must spell a public Area property exactly, including its case.
                    Dim prop = item.GetType().GetProperty(w.ColumnName)
                    If prop.CanRead Then
                        Dim propValue = prop.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(propValue, w.ParameterValue) Then
                                    toRemove = True
                                End If
                        End Select
                    End If
                    If toRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
