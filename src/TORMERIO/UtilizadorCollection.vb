Imports SubSonic

Namespace LorroTix.TORMERIO
    '''<summary>
    ''' Strongly-typed collection for the Utilizador class.
    '''</summary>
    <Serializable()> _
    Public Class UtilizadorCollection
        Inherits ActiveList(Of Utilizador, UtilizadorCollection)

        ''' <summary>
        ''' Works like the TransferenciaAlunoCollection filter. It walks backwards, applies only
        ''' Equals conditions, and each where's ColumnName must name a readable property of
        ''' Utilizador, in any case.
        ''' </summary>
        Public Function Filter() As UtilizadorCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Utilizador = Me(i)
                For Each colWhere As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(colWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pInfo.CanRead Then
                        Dim val As Object = pInfo.GetValue(item, Nothing)
                        Select Case colWhere.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, colWhere.ParameterValue) Then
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
