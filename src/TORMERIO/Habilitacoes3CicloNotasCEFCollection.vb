' Provides a typed list of Habilitacoes3CicloNotasCEF records on SubSonic's ActiveList, whose
' Filter prunes already-loaded items in memory. Filter walks the list from the end and looks up
' each Where condition's ColumnName as a public instance property, ignoring case. It removes an
' item as soon as its value fails an Equals condition, while conditions with any other Comparison
' are ignored. It returns the same collection it changed.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic.Schema
Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports System.Linq
Imports i9.Services.Json


Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the Habilitacoes3CicloNotasCEF class.
''' </summary>
<Serializable()> _
Public Partial Class Habilitacoes3CicloNotasCEFCollection
        Inherits ActiveList(Of Habilitacoes3CicloNotasCEF, Habilitacoes3CicloNotasCEFCollection)
	Public Sub New()
	End Sub

    Public Function Filter() As Habilitacoes3CicloNotasCEFCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim Item As Habilitacoes3CicloNotasCEF = Me(i)
            For Each Where As Where In wheres
                Dim zApagar As Boolean = False
                'Get a propertyinfo with the right name.
                Dim pi As System.Reflection.PropertyInfo = Item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim Val As Object = pi.GetValue(Item, Nothing)

                    Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals also compares runtime types, so a boxed Long 5 does
                            ' not match an Integer property holding 5.
                            If Not Object.Equals(Val, Where.ParameterValue) Then
                                zApagar = True
                            End If
                    End Select
                End If

                If (zApagar = True) Then
                    Me.Remove(Item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
