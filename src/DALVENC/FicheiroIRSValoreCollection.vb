Imports System
Imports LorroTix
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Web

Namespace LorroTix.DALVENC

  '''<summary>
  '''A class which represents the FicheiroIRSValores table in the SubSonicProviderVencimentosP Database.
  '''</summary>
  <Serializable> _
  Public Class FicheiroIRSValoreCollection
    Inherits ActiveList(Of FicheiroIRSValore, FicheiroIRSValoreCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>FicheiroIRSValoreCollection</returns>
    Public Function Filter() As FicheiroIRSValoreCollection
      ' Walks backwards so that removals do not skip items. The list is changed in place and the
      ' same instance is returned.
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim item As FicheiroIRSValore = Me(i)
        For Each condition As Where In Me.wheres
          Dim removeItem As Boolean = False
          ' ColumnName must match a property name, ignoring case.
          Dim pi As PropertyInfo = item.GetType().GetProperty(condition.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
          If pi.CanRead Then
            Dim value As Object = pi.GetValue(item, Nothing)
            Select Case condition.Comparison
              Case Comparison.Equals
                ' Boxed Equals needs the same type as well as the same value. Only Equals
                ' conditions remove items.
                If Not Object.Equals(value, condition.ParameterValue) Then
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
