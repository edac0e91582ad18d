' Holds a list of TipoEncaminhamento records and can trim it in memory against its stored Where
' conditions. Filter reads the property named by each condition through case-insensitive
' reflection and removes the item when an Equals condition does not match. It returns the same
' list, not a copy.
Imports System
Imports System.Data
Imports System.Collections.Generic

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

<Serializable()> _
Public Class TipoEncaminhamentoCollection
    Inherits ActiveList(Of TipoEncaminhamento, TipoEncaminhamentoCollection)
    Public Sub New()
	
	End Sub
	
    Public Function Filter() As TipoEncaminhamentoCollection
        ' Walking from the last item to the first means removing item i never shifts the items
        ' still to be checked.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoEncaminhamento = Me(i)
            For Each w As Where In Me.wheres
                Dim remove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    ' Only Comparison.Equals can remove an item. Any other comparison leaves it in
                    ' the list.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Stops checking further conditions once the item is removed, so the same item
                    ' is never removed twice.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
	
End Class
End Namespace
