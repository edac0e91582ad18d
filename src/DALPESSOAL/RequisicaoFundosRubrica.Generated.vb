' Defines a typed SubSonic list of RequisicaoFundosRubrica items whose Filter method prunes the
' loaded items in place, comparing each stored where clause against the property named by its
' column, found by reflection.
Imports System
Imports LorroTix

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the RequisicaoFundosRubrica class.
    ''' </summary>
    <Serializable()> _
    Public Class RequisicaoFundosRubricaCollection
        Inherits SubSonic.ActiveList(Of RequisicaoFundosRubrica, RequisicaoFundosRubricaCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As RequisicaoFundosRubricaCollection
            ' Walks backwards so removing an item does not shift indexes still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As RequisicaoFundosRubrica = Me(i)

                For Each col As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Column names match public instance properties regardless of case.
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        Dim val As Object = p.GetValue(item, Nothing)
                        ' Only Equals clauses can remove an item; other comparisons keep it.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' The item is gone, so its remaining clauses are skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same, now reduced list.
            Return Me
        End Function
    End Class

End Namespace
