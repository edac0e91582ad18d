' Filters the collection in place against its Where constraints and returns the same instance. It
' removes each item whose named property fails an Equals constraint.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Collection of FicheiroADMValoresLog
''' </summary>
<Serializable()> _
Public Class FicheiroADMValoresLogCollection
      Inherits ActiveList(Of FicheiroADMValoresLog, FicheiroADMValoresLogCollection)

  Public Function Filter() As FicheiroADMValoresLogCollection
	Dim i As Integer
    ' Walks from the last index down, so removing an item doesn't shift the positions still to be
    ' visited.
    For i = Me.Count - 1 To 0 Step -1
      Dim item As FicheiroADMValoresLog = Me(i)

        For Each constraint As Where In wheres
          Dim isMatch As Boolean = False
          Dim propertyValue As System.Reflection.PropertyInfo = item.GetType().GetProperty(constraint.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

          If propertyValue.CanRead Then
            Dim objPropertyValue As Object = propertyValue.GetValue(item, Nothing)

            ' Only Equals comparisons are evaluated; any other comparison leaves isMatch False and
            ' keeps the item.
            Select Case constraint.Comparison
              Case Comparison.Equals
                If Not Object.Equals(objPropertyValue, constraint.ParameterValue) Then
                  isMatch = True
                End If
            End Select
          End If

          If isMatch Then
            Me.Remove(item)
            ' Once an item is removed, its remaining constraints are skipped.
            Exit For
          End If
        Next
    Next

	Return Me
  End Function

End Class
End Namespace
