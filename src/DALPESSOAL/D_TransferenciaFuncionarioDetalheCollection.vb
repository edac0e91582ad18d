' A SubSonic ActiveList of transfer-detail records whose Filter method prunes the loaded items in
' place against the list's where clauses and returns the same list.
Option Strict Off
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL

    <Serializable()> _
    Public Class D_TransferenciaFuncionarioDetalheCollection
        Inherits ActiveList(Of D_TransferenciaFuncionarioDetalhe, D_TransferenciaFuncionarioDetalheCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As D_TransferenciaFuncionarioDetalheCollection

            ' Walking backward means removing item i leaves the indices still to visit unchanged,
            ' whereas a forward walk would skip the item after each removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim detail As D_TransferenciaFuncionarioDetalhe = Me(i)

                For Each whereClause As Where In wheres
                    Dim shouldRemove As Boolean = False
                    ' The clause's column name is matched to a public instance property regardless
                    ' of case.
                    Dim p As System.Reflection.PropertyInfo = detail.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim val As Object = p.GetValue(detail, Nothing)

                        ' Only Equals clauses can remove an item; every other comparison keeps it.
                        Select Case whereClause.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values by type and value, so a
                                ' boxed Integer 5 matches Integer 5 but not Long 5.
                                If Not Object.Equals(val, whereClause.ParameterValue) Then
                                    shouldRemove = True
                                End If
                            Case Else
                        End Select
                    End If

                    If shouldRemove Then
                        Me.Remove(detail)
                        ' One failing clause removes the item, so its remaining clauses are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

End Namespace
