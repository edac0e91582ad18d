' Holds a list of Turma objects and can prune it in memory against the where conditions gathered
' in its ActiveList base. Filter reads each condition's column as a public property by reflection
' and removes items that fail an equality check. It returns the same list.
Imports System.Data.SqlClient
Imports SubSonic


Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    '''Strongly-typed collection for the Turma class.
    '''</summary>
    <Serializable()>
    Public Class TurmaCollection
        Inherits ActiveList(Of Turma, TurmaCollection)
        Public Sub New()
        End Sub

        '''<summary>
        '''Filters an existing collection based on the set criteria. This is an in-memory filter
        '''</summary>
        '''<returns>TurmaCollection</returns>
        Public Function Filter() As TurmaCollection
            ' Walks backwards so that removing item i leaves indexes 0 to i-1 untouched. With
            ' three items, for instance, removing index 2 does not move index 0 or 1.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Turma = Me(i)
                For Each whereItem As [Where] In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' The property lookup ignores case, so a condition's column name in any casing
                    ' matches the public instance property of that name.
                    Dim compare = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If compare.CanRead Then
                        Dim val = compare.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; a condition with any other
                        ' comparison leaves it in place.
                        Select Case whereItem.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, whereItem.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        ' Once an item is removed, the remaining conditions are not checked for
                        ' it.
                        Exit For
                    End If
                Next
            Next
            ' The collection itself is pruned and returned, not a copy.
            Return Me
        End Function

    End Class


End Namespace
