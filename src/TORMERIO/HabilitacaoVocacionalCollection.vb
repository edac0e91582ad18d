' Removes, in place, each HabilitacaoVocacional in the list whose property fails any Equals
' condition in wheres, then returns the same list.
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Namespace LorroTix.TORMERIO

    <Serializable>
    Public Class HabilitacaoVocacionalCollection
        Inherits ActiveList(Of HabilitacaoVocacional, HabilitacaoVocacionalCollection)
        Public Sub New()

        End Sub
        Public Function Filter() As HabilitacaoVocacionalCollection
            ' Walks indices downward so a removal never shifts the ones still to visit; with Count
            ' 3 it visits 2, 1, 0.
            For i As Integer = (Me.Count - 1) To 0 Step -1
                Dim item As HabilitacaoVocacional = Me(i)
                For Each test As Where In wheres
                    Dim shouldDelete As Boolean = False

                    ' Finds the column as a public instance property, ignoring letter case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; other comparisons keep it.
                        Select Case test.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, test.ParameterValue) Then
                                    shouldDelete = True
                                End If
                        End Select
                    End If
                    If shouldDelete Then
                        Me.Remove(item)
                        ' One failed condition is enough, so later conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
