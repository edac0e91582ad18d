' A typed collection of FaltasFuncionario items that can prune itself against the where conditions
' held by its ActiveList base. Filter reads each condition's column as a property by reflection
' and removes any item that fails an Equals condition.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.Reflection
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Collection class.
''' </summary>
<Serializable()> _
Public Class FaltasFuncionarioCollection
    Inherits ActiveList(Of FaltasFuncionario, FaltasFuncionarioCollection)
    Public Sub New()
    End Sub


  Public Function Filter() As FaltasFuncionarioCollection
        ' Walking from last to first keeps the remaining indexes valid after Remove shifts later
        ' items down.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FaltasFuncionario = Me(i)
            For Each wt As Where In Me.wheres
              Dim remove As Boolean = False
              Dim compareTo As PropertyInfo = item.GetType().GetProperty(wt.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

              If compareTo.CanRead Then

                Dim val As System.Object = compareTo.GetValue(item,Nothing)
                ' Only Equals conditions are checked, so any other comparison leaves the item in
                ' the list.
                Select Case wt.Comparison
                  Case Comparison.Equals
                    If Not System.Object.Equals(val, wt.ParameterValue) Then
                      remove=True
                    End If
                End Select
              End If
              If remove Then
                Me.Remove(item)
                ' Leaving the condition loop once an item is removed means it is never tested or
                ' removed again.
                Exit For
              End If
            Next
        Next
    ' Returns this same instance, now reduced, not a copy.
    Return Me
  End Function
End Class
End Namespace
