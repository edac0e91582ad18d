' Removes, in place, each item whose property values fail the collection's equality filters,
' reading each property by name through reflection.
Option Strict Off
Option Explicit On
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel

Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO

'''<summary>
'''A strongly-typed collection of ExportacaoIGEFE objects.
'''</summary>
<Serializable()> _
Public Class ExportacaoIGEFECollection
  Inherits ActiveList(Of ExportacaoIGEFE, ExportacaoIGEFECollection)

  Public Function Filter() As ExportacaoIGEFECollection

    ' Walks from the end so removing an item does not shift the indexes still to be visited.
    For i As Integer = Me.Count - 1 To 0 Step -1
      Dim item As ExportacaoIGEFE = Me(i)

      'loop over the filters set on this collection
      For Each w As Where In Me.wheres
        Dim removeThisItem As Boolean = False
        Dim colInfo As PropertyInfo = item.GetType().GetProperty(w.ColumnName)

        If colInfo.CanRead Then
          'get our value to compare against
          Dim compareValue As Object = colInfo.GetValue(item, Nothing)

          ' Only Equals is tested; a filter with any other comparison never removes an item.
          Select Case w.Comparison
            Case SubSonic.Comparison.Equals
              If Not Object.Equals(compareValue, w.ParameterValue) Then

                removeThisItem = True

              End If

          End Select
        End If

        If removeThisItem Then
          Me.Remove(item)
          ' One failing filter is enough, so this item's remaining filters are skipped.
          Exit For

        End If

      Next
    Next

    ' Returns this same, now reduced, list rather than a copy.
    Return Me

  End Function

End Class

End Namespace
