' Holds a SubSonic list of CoordenadorEscola records whose Filter method removes, in place, each
' item that fails any of the list's Equals conditions, comparing the property named by a condition
' with that condition's value.
Imports SubSonic
Imports System.Collections.Generic
Imports System.Data
Namespace LorroTix.TORMERIO

<Serializable()> Public Class CoordenadorEscolaCollection
    Inherits ActiveList(Of CoordenadorEscola, CoordenadorEscolaCollection)

    Public Function Filter() As CoordenadorEscolaCollection
        ' Walks backwards so each removal shifts only items already checked.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As CoordenadorEscola = Me(i)
            For Each test As Where In Me.wheres

                Dim removeItem As Boolean = False
                ' ColumnName must match a property name, ignoring case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then

                    Dim val As Object = pi.GetValue(item, Nothing)

                    ' Only Equals is tested; any other comparison keeps the item.
                    Select Case test.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, test.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select

                End If

                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class

End Namespace
