' Typed list of RegBioAccaoFormacao records whose Filter removes, in memory, each item that fails
' any Equals condition in wheres. Each condition's column name is matched case-insensitively to a
' public instance property, and the same list is returned.
Imports SubSonic
Imports System.Reflection

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the RegBioAccaoFormacao class.
''' </summary>
<Serializable()> _
Public Class RegBioAccaoFormacaoCollection
    Inherits ActiveList(Of RegBioAccaoFormacao, RegBioAccaoFormacaoCollection)
    Public Sub New()
    End Sub
    Public Function Filter() As RegBioAccaoFormacaoCollection
        ' Walking backward keeps lower indexes valid after a removal; one failed condition removes
        ' the item and skips the rest, and comparisons other than Equals never remove anything.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RegBioAccaoFormacao = Me(i)
            For Each wh As Where In wheres
                Dim remove As Boolean = False
                Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals

                            If Not Object.Equals(val, wh.ParameterValue) Then
                                remove = True
                            End If

                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Filter = Me
    End Function
End Class
End Namespace
