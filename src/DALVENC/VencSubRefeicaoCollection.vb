' Prunes this SubSonic collection of VencSubRefeicao records in memory: Filter drops each loaded
' item whose property, found by a where clause's column name, fails that clause's Equals
' comparison.
Imports LorroTix
Imports SubSonic
Imports SubSonic.Schema
Namespace LorroTix.DALVENC
	<Serializable> _
	Public Class VencSubRefeicaoCollection
      Inherits ActiveList(Of VencSubRefeicao, VencSubRefeicaoCollection)
      Public Sub New()
      End Sub

      '''<summary>
      ''' Filters an existing collection based on the set criteria. This is an in-memory filter
      ''' </summary>
      ''' <returns>VencSubRefeicaoCollection</returns>
      Public Function Filter() As VencSubRefeicaoCollection
          ' Walking backwards keeps the remaining indexes valid as Remove shrinks the list.
          For i As Integer = Me.Count - 1 To 0 Step -1
              Dim item As VencSubRefeicao = Me(i)
              For Each whereClause As Where In Me.wheres
                  Dim remove As Boolean = False
                  ' The lookup ignores case, so a column name "id" matches an Id property.
                  Dim _property As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                  If _property.CanRead Then
                      Dim val As Object = _property.GetValue(item, Nothing)
                      ' Only Equals comparisons can remove an item; other comparison kinds keep
                      ' it.
                      Select Case whereClause.Comparison
                          Case Comparison.Equals
                              If Not Object.Equals(val, whereClause.ParameterValue) Then
                                  remove = True
                              End If
                      End Select
                  End If
                  If remove Then
                      Me.Remove(item)
                      ' One failing clause removes the item, so its other clauses are skipped.
                      Exit For
                  End If
              Next
          Next
          ' Returns this same, now-pruned instance.
          Return Me
      End Function
  End Class
End Namespace
