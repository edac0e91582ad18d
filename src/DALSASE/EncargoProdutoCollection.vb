' Typed SubSonic list of EncargoProduto rows whose Filter method prunes the loaded items in place,
' matching each stored Where clause to a property by reflection.
Option Strict Off

Imports System.Data.Common
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE

    <Serializable()> _
    Public Class EncargoProdutoCollection
        Inherits ActiveList(Of EncargoProduto, EncargoProdutoCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As EncargoProdutoCollection
            ' Walks from the last index down so a removal never shifts an index still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As EncargoProduto = Me(i)
                For Each Where As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    Dim propertyInfo As Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If (propertyInfo.CanRead) Then
                        Dim val As Object = propertyInfo.GetValue(item, Nothing)

                        ' Only Equals clauses can remove an item; any other comparison keeps it.
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If (Not Object.Equals(val, Where.ParameterValue)) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If

                    If shouldRemove Then
                        Me.Remove(item)
                        ' One failing clause is enough, so the remaining clauses for this item are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same list, now narrowed, not a copy.
            Return Me
        End Function

    End Class

End Namespace
