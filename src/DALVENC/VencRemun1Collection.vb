' Narrows this VencRemun1 list in place to items whose properties equal the inherited wheres
' criteria, removing the rest and returning the same instance for chaining.
Option Infer On

Imports System
Imports SubSonic

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the VencRemun1 class.
''' </summary>
<Serializable()> _
Public Class VencRemun1Collection
    Inherits ActiveList(Of VencRemun1, VencRemun1Collection)
    Public Sub New()
    End Sub


    Public Function Filter() As VencRemun1Collection
        ' Walks from the end so that removing an item never shifts the indexes still to visit.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencRemun1 = Me(i)
            Dim removeItem As Boolean = False

            For Each Where As Where In wheres

                Dim compareTo As Object

                removeItem = False

                ' Finds the column's public instance property by name, ignoring case.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If prop.CanRead Then
                    compareTo = prop.GetValue(item, Nothing)

                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Only Equals criteria can mark an item for removal; other comparisons
                            ' leave removeItem False, and the first mismatch skips the remaining
                            ' criteria.
                            removeItem = Not Object.Equals(compareTo, Where.ParameterValue)

                            If removeItem Then
                                Exit For
                            End If

                    End Select

                End If

            Next

            If removeItem Then
                Me.Remove(item)
            End If

        Next

        Return Me

    End Function

End Class
End Namespace
