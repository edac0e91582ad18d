' Adds an in-memory filter to the SubSonic list of Desconto records. It removes, from the list
' itself, each row whose property value differs from any Equals condition in Wheres and then
' returns that same list. Rows are visited from the last index down, so removals never skip one.
Option Strict On
Option Explicit On


Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data

Namespace LorroTix.DALPESSOAL
'''<summary>
'''A strongly-typed collection of Desconto instances.
'''</summary>
<Serializable()> _
Public Class DescontoCollection
    Inherits ActiveList(Of Desconto, DescontoCollection)
#Region "Constructors"
    Public Function Filter() As DescontoCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As Desconto = Me(i)
            For Each item As Where In Wheres
                Dim isMatch As Boolean = False
                ' IgnoreCase lets a column name match a property spelled in another case.
                Dim PropertyInfo As System.Reflection.PropertyInfo = obj.GetType.GetProperty(item.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A column named like its class, such as Desconto, is the property DescontoX.
                If PropertyInfo Is Nothing Then PropertyInfo = obj.GetType.GetProperty(item.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (PropertyInfo.CanRead) Then
                    Dim val As Object = PropertyInfo.GetValue(obj, Nothing)
                    Select Case item.Comparison
                        Case Comparison.Equals
                            ' isMatch actually flags a differing value. The first such value
                            ' removes the row and skips its remaining conditions, while non-Equals
                            ' comparisons never remove anything.
                            If Not (Object.Equals(val, item.ParameterValue)) Then
                                isMatch = True
                            End If
                            Exit Select
                    End Select
                End If

                If isMatch Then
                    Me.Remove(obj)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function
#End Region
End Class
End Namespace
