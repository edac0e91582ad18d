' Gives AbonosVinculoDesconto records a SubSonic list type whose Filter narrows the loaded items
' using the list's own where clauses.
Imports SubSonic
Imports System.ComponentModel.DataAnnotations
Imports System.Data

Namespace LorroTix.DALVENC
  <Serializable()> _
  Public Class AbonosVinculoDescontoCollection
        Inherits ActiveList(Of AbonosVinculoDesconto, AbonosVinculoDescontoCollection)

    Public Sub New()
    End Sub

#Region " Filter Methods for ActiveRecord Collection "
    ''' <summary>
    ''' Removes in place each item that fails an Equals clause, matching ColumnName to a property
    ''' ignoring case, and returns the same list. Clauses with other comparisons never remove an
    ''' item.
    ''' </summary>
    Public Function Filter() As AbonosVinculoDescontoCollection
      ' Runs backwards so that removals do not shift the indices still to be visited.
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim o As AbonosVinculoDesconto = Me(i)
        For Each w As SubSonic.Where In Me.wheres
          Dim doRemove As Boolean = False
          Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
          If pi.CanRead Then
            Dim val As Object = pi.GetValue(o, Nothing)
            Select Case w.Comparison
              Case SubSonic.Comparison.Equals
                If Not Object.Equals(val, w.ParameterValue) Then
                  doRemove = True
                End If
            End Select
          End If
          If doRemove Then
            Me.Remove(o)
            ' Stops after the first failing clause so that an item is removed only once.
            Exit For
          End If
        Next
      Next
      Return Me
    End Function
#End Region

End Class
End Namespace
