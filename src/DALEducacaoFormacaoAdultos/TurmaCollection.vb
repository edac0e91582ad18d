' Holds Turma items in a SubSonic list and narrows the loaded items in memory against the list's
' wheres. An item is removed as soon as one condition fails.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALEducacaoFormacaoAdultos
#Region " Turma "
	''' <summary>
	''' Strongly-typed collection for the Turma class.
	''' </summary>
    <Serializable()> _
	Public Class TurmaCollection
		Inherits ActiveList(Of Turma, TurmaCollection)
		
		Public Function Filter() As TurmaCollection
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Turma = Me(i)
                For Each Where As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim colvalue As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is evaluated, so other comparison kinds never
                        ' remove an item. The property is found by column name, ignoring case.
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(colvalue, Where.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list, now filtered in place.
            Return Me
		End Function
		
	End Class
#End Region

End Namespace
