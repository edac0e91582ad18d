' A typed SubSonic list of DocsAccaoFormacaoGestRecP records that can prune itself in memory.
' Filter checks each loaded item against the list's where conditions, reading the named column by
' reflection, and removes items failing an Equals condition; other comparison kinds never remove
' anything.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic


Namespace LorroTix.DALIMAGENS


<Serializable()>
Public Class DocsAccaoFormacaoGestRecPCollection
     Inherits ActiveList(Of DocsAccaoFormacaoGestRecP, DocsAccaoFormacaoGestRecPCollection)

#Region ".ctors "
    
    Public Sub New()

    End Sub

#End Region

#Region "Filter Method"

    Public Function Filter() As DocsAccaoFormacaoGestRecPCollection

        ' Walking backwards keeps unvisited indices valid after a removal, e.g. with three items,
        ' removing index 2 leaves index 1 unchanged.
        For index As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DocsAccaoFormacaoGestRecP = Me(index)
            For Each whereItem As Where In Me.wheres
                Dim remove As Boolean = False
                ' Column names match properties case-insensitively.
                Dim colValue As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If colValue.CanRead Then
                    Dim val As Object = colValue.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, whereItem.ParameterValue) Then
                                remove = True
                            End If
                            Exit Select
                        Case Else
                            Exit Select
                    End Select
                End If
            
                If remove Then
                    Me.Remove(item)
                    ' Once removed, the item's remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
		' The list is changed in place and the same instance is returned.
		Return Me
    End Function


#End Region

  
End Class

End Namespace
