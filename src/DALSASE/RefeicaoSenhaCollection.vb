' Holds RefeicaoSenha records loaded through SubSonic's ActiveList and trims them in memory
' against the collection's where conditions, matching each condition's column name to a public
' instance property of the item by reflection.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALSASE
    <System.Serializable()> _
    Public Class RefeicaoSenhaCollection
        Inherits ActiveList(Of RefeicaoSenha, RefeicaoSenhaCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As RefeicaoSenhaCollection
            ' Walks from the last index down, so removing item i does not shift the positions
            ' still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As RefeicaoSenha = Me(i)


                For Each w As Where In wheres
                    Dim shouldRemove As Boolean = False

                    Dim colValue As Object
                    ' The property lookup ignores case, and only Equals comparisons can remove an
                    ' item; any other comparison kind leaves it in place.
                    If (item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).CanRead) Then
                        colValue = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals also compares the boxed types, so an Integer 5
                                ' property against a Long 5 parameter counts as unequal and the
                                ' item is removed.
                                If (Not Object.Equals(colValue, w.ParameterValue)) Then
                                    shouldRemove = True
                                End If

                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        ' One failed condition is enough to drop the item, so its remaining
                        ' conditions are skipped.
                        Exit For
                    End If

                Next
            Next
            ' Returns this same instance, now filtered in place, so calls can be chained.
            Return Me
        End Function
    End Class
End Namespace
