' Narrows a list of VencimentosAlteraco records in memory against the list's own where clauses.
' Filter removes items in place and returns the same list.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosAlteraco class.
''' </summary>
<Serializable()>
Public Class VencimentosAlteracoCollection
   Inherits ActiveList(Of VencimentosAlteraco, VencimentosAlteracoCollection)

   Public Sub New()
   End Sub

   Public Function Filter() As VencimentosAlteracoCollection
      ' Walks from the end so that removing an item does not shift the ones still to be visited.
      For i As Integer = Me.Count - 1 To 0 Step -1
         Dim item As VencimentosAlteraco = Me(i)
         For Each col As SubSonic.Where In Me.wheres
            ' Matches the column name to a public property while ignoring case, so FK_X finds
            ' Fk_X.
            If (item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).CanRead) Then
               Dim val = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(item, Nothing)
               ' Only Equals clauses are applied; a clause with any other comparison keeps the
               ' item.
               Select Case col.Comparison
                  Case SubSonic.Comparison.Equals
                     If Not Object.Equals(val, col.ParameterValue) Then
                        Me.Remove(item)
                        ' Stops checking this item once it has been removed.
                        Exit For
                     End If
               End Select
            End If
         Next
      Next

      Return Me
   End Function
End Class

End Namespace
