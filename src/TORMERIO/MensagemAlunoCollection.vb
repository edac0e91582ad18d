' Filters the loaded MensagemAluno records in memory using SubSonic's ActiveList. Filter checks
' each item against every Where clause, reading by reflection the property named by the clause's
' column. It removes items that fail an Equals comparison and changes the collection itself.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web

Namespace LorroTix.TORMERIO
	''' <summary>
    ''' Collection of MensagemAluno Class.
    ''' </summary>
	<Serializable()> _
	Public Class MensagemAlunoCollection
	    Inherits ActiveList(Of MensagemAluno, MensagemAlunoCollection)
		Public Sub New()
		End Sub
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>MensagemAlunoCollection</returns>
		Public Function Filter() As MensagemAlunoCollection
            ' Walks backwards so removing the current item does not shift indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As MensagemAluno = Me(i)
                For Each wt As Where In Me.wheres
                    Dim bRemove As Boolean = False
                    ' The lookup ignores case, so a column name whose case differs from the
                    ' property's still matches.
                    Dim pI As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pI.CanRead Then
                        Dim val As Object = pI.GetValue(item, Nothing)

                        ' Only Equals clauses can remove an item; any other comparison keeps it.
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, wt.ParameterValue) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(item)
                        ' After removal the remaining clauses for that item are skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same, reduced instance rather than a copy.
            Return Me
		End Function
		
	End Class
	
End Namespace
