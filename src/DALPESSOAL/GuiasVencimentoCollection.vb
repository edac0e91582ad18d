' Wraps a list of GuiasVencimento records and adds an in-memory Filter. Filter drops items that
' fail the collection's where conditions and returns the same list it changed.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALPESSOAL

<Serializable()> _
Public Class GuiasVencimentoCollection
     Inherits ActiveList(Of GuiasVencimento, GuiasVencimentoCollection)
    Public Sub New()

    End Sub
    
    Public Function Filter() As GuiasVencimentoCollection
        Dim i As Integer = Me.Count - 1
        Dim item As GuiasVencimento
        Dim remove As Boolean

        ' Walks from the last index down, so removing an item does not shift the items still to be
        ' visited.
        While i >= 0
            item = Me(i)

            For Each Col As Where In wheres

				remove = False
				
                ' The property lookup ignores case, so a condition's column name matches the
                ' property whatever its casing.
                Dim colValue As Reflection.PropertyInfo = item.GetType.GetProperty(Col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim val As Object = colValue.GetValue(item, Nothing)
					' Only Equals conditions can remove an item; every other comparison keeps it.
					Select Case Col.Comparison
		                Case Comparison.Equals
		                    If Not Object.Equals(val, Col.ParameterValue) Then
		                        remove = True
		                    End If
						Case Else
		                    remove = False
					End Select
				End If
                If remove Then
                    Me.Remove(item)
					' One failed condition is enough, so the remaining conditions are skipped.
					Exit For
                End If

            Next
			
			i -= 1
        End While
		
		Return Me
        
    End Function
End Class

End Namespace
