' A typed list of EquipaPedagogicaActa records built on SubSonic's ActiveList. Its Filter method
' prunes the list in place against the where conditions held by the base list.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Strongly-typed collection for the EquipaPedagogicaActa class.
	''' </summary>
    <Serializable> _
	Public Class EquipaPedagogicaActaCollection
        Inherits ActiveList(Of EquipaPedagogicaActa, EquipaPedagogicaActaCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Walks backwards so that removing the current item does not shift the items still to be
		''' visited. Each condition reads the property named by its column through reflection. Only
		''' Equals comparisons remove items; any other comparison keeps the item. The same, now
		''' reduced, instance is returned.
		''' </summary>
		Public Function Filter() As EquipaPedagogicaActaCollection 
			Dim i As Integer = Me.Count - 1
			Do While i >= 0
				Dim o As EquipaPedagogicaActa = Me(i)
				For Each w As Where In wheres
					Dim bRemove As Boolean = False
					Dim pi As Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName)
                    If pi.CanRead Then
                        Dim colValue As Object = pi.GetValue(o, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(colValue, w.ParameterValue) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(o)
						Exit For ' Wheres
                    End If
                Next
				i -= 1
			Loop
			Return Me
		End Function
	
	End Class

End Namespace
