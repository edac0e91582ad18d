' Keeps Vencimento rows loaded through SubSonic's ActiveList and can prune them in memory against
' the collection's recorded Where conditions, keeping items whose property equals each Equals
' condition's value.
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Controlled collection class for the Vencimento table.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentoCollection
        Inherits ActiveList(Of Vencimento, VencimentoCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As VencimentoCollection
            ' Walks backwards so removing an item never shifts indices still to visit.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Vencimento = Me(i)

                For Each col As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The column name is matched to a public instance property, ignoring case.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim value As Object = prop.GetValue(item, Nothing)
                        ' Only Equals comparisons are checked; other comparisons keep the item.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, col.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        ' One failing condition removes the item, and Exit For skips its remaining
                        ' conditions.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same pruned instance.
            Return Me
        End Function
    End Class
End Namespace
