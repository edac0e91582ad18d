' Narrows the typed list in place. Each item is tested against every stored Where condition by
' reading, through reflection, the property named by that condition's column. Items that fail an
' Equals test are dropped, and the same list is returned.
Imports System.Data.SqlClient

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	
    ''' <summary>
    '''     Strongly-typed collection of PrevistasDadasPrePriCiclo records
    ''' </summary>
    <Serializable()> _
    Public Class PrevistasDadasPrePriCicloCollection
        Inherits ActiveList(Of PrevistasDadasPrePriCiclo, PrevistasDadasPrePriCicloCollection)


        Public Function Filter() As PrevistasDadasPrePriCicloCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                ' Grab the current item in the collection
                Dim item As PrevistasDadasPrePriCiclo = Me(i)
                For Each col As Where In Me.wheres
                    Dim remove As Boolean = False
                    Dim t As Type = item.GetType()
                    ' The lookup ignores case, so a column name "ID" matches a property named
                    ' "Id".
                    Dim info As System.Reflection.PropertyInfo = t.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If info.CanRead Then
                        Dim val As Object = info.GetValue(item, Nothing)
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares boxed values of the same type by value,
                                ' so with a condition value of 5, an item holding 5 stays and one
                                ' holding 7 is removed.
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
End Namespace
