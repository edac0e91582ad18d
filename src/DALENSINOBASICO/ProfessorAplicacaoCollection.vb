' Holds ProfessorAplicacao records and can prune them in memory. Filter walks the loaded items and
' removes any item whose matching property fails an Equals condition among the collection's
' wheres.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
  <Serializable()> _
  Public Class ProfessorAplicacaoCollection
    Inherits ActiveList(Of ProfessorAplicacao, ProfessorAplicacaoCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As ProfessorAplicacaoCollection

      ' The loop runs backwards so that removing an item never shifts the items still to be
      ' checked. A single failed Equals condition removes the item and skips its remaining
      ' conditions.
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim item As ProfessorAplicacao = Me(i)

        For Each test As Where In wheres
          Dim remove As Boolean = False
          Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

          If prop.CanRead Then
            Dim val As Object = prop.GetValue(item, Nothing)
            Select Case test.Comparison
              Case Comparison.Equals
                If Not Object.Equals(val, test.ParameterValue) Then
                  remove = True
                End If
              Case Else
            End Select
          End If

          If remove Then
            Me.Remove(item)
            Exit For
          End If
        Next
      Next
      Return Me
    End Function

  End Class
End Namespace
