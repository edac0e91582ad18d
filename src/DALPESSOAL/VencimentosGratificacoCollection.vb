' Holds a list of VencimentosGratificaco records and filters it in place against the list's stored
' Where conditions. Each condition's column name is matched to a public instance property by
' reflection, ignoring case.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class VencimentosGratificacoCollection
    Inherits ActiveList(Of VencimentosGratificaco, VencimentosGratificacoCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As VencimentosGratificacoCollection
        ' Walks backwards so that removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosGratificaco = Me(i)
            For Each w As Where In wheres
                Dim bln As Boolean = False
                'get the property
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim columnValue As Object = propInfo.GetValue(item, Nothing)
                    Dim compare As Comparison = w.Comparison
                    ' Only Equals is checked; a Where with any other comparison never removes an
                    ' item.
                    Select Case compare
                        Case Comparison.Equals
                            If Not Object.Equals(columnValue, w.ParameterValue) Then
                                bln = True
                            End If
                    End Select
                End If
                If bln Then
                    Me.Remove(item)
                    ' One failed condition is enough; leaving the loop stops testing an item
                    ' already removed.
                    Exit For
                End If
            Next
        Next
        ' Returns the same, now shortened, collection rather than a copy.
        Return Me
    End Function

End Class
End Namespace
