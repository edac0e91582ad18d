' Holds Versao records in a collection that can be filtered in memory. Filter checks each item
' against the collection's Equals conditions and removes it at its first failed condition. It
' compares each condition's value with the item's property read by reflection, and it returns the
' same collection.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALSASE

''' <summary>
''' Strongly-typed collection for the Versao class.
''' </summary>
<Serializable()> _
Public Class VersaoCollection
    Inherits ActiveList(Of Versao, VersaoCollection)
    Public Sub New()
    End Sub

  Public Function Filter() As VersaoCollection
    ' Walking backwards means removing an item never shifts the items still to be checked.
    For i As Integer = Me.Count - 1 To 0 Step -1
      Dim item As Versao = Me(i)
      For Each wh As Where In wheres
        Dim removeItem As Boolean = False
        Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        ' A column named like its class, such as Versao, is the property VersaoX.
        If pi Is Nothing Then pi = item.GetType().GetProperty(wh.ColumnName & "X", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If pi.CanRead Then
          Dim value As Object = pi.GetValue(item, Nothing)
          Select Case wh.Comparison

            Case Comparison.Equals
              If Not Object.Equals(value, wh.ParameterValue) Then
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
