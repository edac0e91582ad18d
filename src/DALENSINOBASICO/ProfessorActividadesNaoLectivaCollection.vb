' Holds a collection of ProfessorActividadesNaoLectiva records on SubSonic's ActiveList, and
' prunes already loaded items in memory against the collection's where conditions. Filter reads,
' by reflection, the property named by each condition's column and removes the item when an Equals
' condition does not match; other comparison kinds never remove anything.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO
    <Serializable>
    Public Class ProfessorActividadesNaoLectivaCollection
        Inherits ActiveList(Of ProfessorActividadesNaoLectiva, ProfessorActividadesNaoLectivaCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As ProfessorActividadesNaoLectivaCollection
            ' Walks from the end so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim itm As ProfessorActividadesNaoLectiva = Me(i)
                For Each whr As Where In Me.wheres
                    Dim doRemove As Boolean = False
                    ' The column name is matched case-insensitively against public instance
                    ' properties.
                    Dim convertToProperty As System.Reflection.PropertyInfo = itm.GetType().GetProperty(whr.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If convertToProperty.CanRead Then
                        Dim val As Object = convertToProperty.GetValue(itm, Nothing)
                        Select Case whr.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares boxed types, so an Integer 5 does
                                ' not match a Long 5.
                                If Not Object.Equals(val, whr.ParameterValue) Then
                                    doRemove = True
                                End If
                            Case Else
                        End Select
                    End If
                    If doRemove Then
                        Me.Remove(itm)
                        ' One failed condition is enough, so the remaining conditions are skipped
                        ' for a removed item.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same instance, now changed, so calls can be chained.
            Return Me
        End Function

    End Class

End Namespace
