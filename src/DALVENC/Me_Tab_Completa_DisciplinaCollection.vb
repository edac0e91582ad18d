' Holds a serializable list of Me_Tab_Completa_Disciplina rows and narrows it in memory against
' the conditions in wheres. Filter reads each condition's column through a case-insensitive public
' property lookup. It removes any item whose value does not equal that condition's parameter, and
' other comparison kinds leave items untouched.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
#Region ".Net 3.5 related assemblies"
Imports System.Linq
#End Region

Namespace LorroTix.DALVENC

    <Serializable()> _
    Public Class Me_Tab_Completa_DisciplinaCollection
        Inherits ActiveList(Of Me_Tab_Completa_Disciplina, Me_Tab_Completa_DisciplinaCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As Me_Tab_Completa_DisciplinaCollection
            ' Walks backwards so that removing an item does not shift the indices still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_Tab_Completa_Disciplina = Me(i)

                For Each wt As Where In wheres
                    Dim shouldDelete As Boolean = False

                    Dim compareTo As Object, c As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If c.CanRead Then
                        compareTo = c.GetValue(item, Nothing)
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(compareTo, wt.ParameterValue) Then
                                    shouldDelete = True
                                End If
                        End Select
                    End If

                    If shouldDelete Then
                        Remove(item)
                        ' The item is already gone after one failed condition, so the rest are not
                        ' checked.
                        Exit For
                    End If
                Next
            Next

            ' Returns this same list, changed in place, so calls can be chained.
            Return Me
        End Function


    End Class

End Namespace
