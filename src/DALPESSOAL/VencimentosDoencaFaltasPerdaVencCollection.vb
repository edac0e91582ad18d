Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Strongly-typed collection for the VencimentosDoencaFaltasPerdaVenc class.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosDoencaFaltasPerdaVencCollection
        Inherits ActiveList(Of VencimentosDoencaFaltasPerdaVenc, VencimentosDoencaFaltasPerdaVencCollection)
        Public Sub New()
        End Sub

        '''' <summary>
        '''' Filters an existing collection based on the set criteria. This is an in-memory filter
        '''' </summary>
        '''' <returns>VencimentosDoencaFaltasPerdaVencCollection</returns>
        Public Function Filter() As VencimentosDoencaFaltasPerdaVencCollection
            ' Walks backwards so that removing the current item leaves the items still to be
            ' visited at their indexes.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencimentosDoencaFaltasPerdaVenc = Me(i)
                For Each condition As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The condition name must match a public property name of the item type,
                    ' ignoring case.
                    Dim propInfo As PropertyInfo = item.GetType().GetProperty(condition.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                If Object.Equals(val, condition.ParameterValue) = False Then
                                    remove = True
                                End If
                        End Select
                    End If

                    If remove Then
                        ' One failed condition is enough; the item is removed and its remaining
                        ' conditions are skipped.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' The filtering happens in place; the same instance is returned.
            Return Me
        End Function

    End Class

End Namespace
