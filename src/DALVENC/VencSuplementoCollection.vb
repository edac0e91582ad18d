' Filters this list in place against its SubSonic where conditions, dropping each row whose
' property fails an equality test, then returns the same list.
Imports System.Data.SqlClient

Namespace LorroTix.DALVENC

    <Serializable>
    Public Class VencSuplementoCollection
        Inherits SubSonic.ActiveList(Of VencSuplemento, VencSuplementoCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As VencSuplementoCollection
            ' Runs backward so removing the current row doesn't shift rows not yet visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim o As VencSuplemento = Me(i)
                For Each column As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    Dim val As System.Reflection.PropertyInfo
                    ' Matches the condition's column name to a public instance property, ignoring
                    ' case.
                    val = o.[GetType]().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If val.CanRead Then
                        Dim testValue As Object = val.GetValue(o, Nothing)
                        ' Only Equals can mark a row for removal; other comparisons keep it.
                        Select Case column.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(testValue, column.ParameterValue) Then
                                    remove = True
                                End If
                                Exit Select
                        End Select
                    End If

                    If remove Then
                        Me.Remove(o)
                        ' Stops testing a removed row against further conditions.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class


End Namespace
