' Typed SubSonic collection of Habilitacoes2CicloNotasCEF records whose Filter trims the loaded
' items in place using the inherited Equals conditions, walking backwards and returning the same
' collection.
Imports System
Imports System.IO.IsolatedStorage
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.TORMERIO
' Strongly-typed collection for the Habilitacoes2CicloNotasCEF class.
<Serializable()> _
Public Class Habilitacoes2CicloNotasCEFCollection
    Inherits ActiveList(Of Habilitacoes2CicloNotasCEF, Habilitacoes2CicloNotasCEFCollection)

    Public Function Filter() As Habilitacoes2CicloNotasCEFCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Habilitacoes2CicloNotasCEF = Me(i)
            For Each wh As Where In wheres
                Dim remove As Boolean = False
                ' The condition's column name is matched to a public instance property ignoring
                ' case, so "ordem" would read a property named Ordem.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares types, so a boxed Integer 5 never equals
                            ' a Long 5 and such an item is removed.
                            If Not Object.Equals(value, wh.ParameterValue) Then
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
