' A strongly-typed list of Habilitacao records, with an in-memory filter that applies the
' collection's stored where conditions. Filter reads each condition's column through reflection
' and removes any record that fails an equality test from this same list, so it changes the
' collection in place.
Imports System
Imports System.Collections.Generic
Imports LorroTix.DALENSINOBASICO
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the Habilitacao class.
	''' </summary>
	<Serializable()> _
	Public Class HabilitacaoCollection
        	Inherits ActiveList(Of Habilitacao, HabilitacaoCollection)
        	Public Sub New()
        End Sub

        Public Function Filter() As HabilitacaoCollection
            ' Walking backward from the last index means removing item i never shifts items not
            ' yet visited. For a count of 3, the visits are 2, 1 and 0.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim game As Habilitacao
                game = Me(i)
                For Each w As Where In Me.wheres

                    Dim bit As Boolean = False
                    ' The column name matches a public instance property regardless of case.
                    Dim prop As System.Reflection.PropertyInfo = game.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(game, Nothing)
                        ' Only equality comparisons are evaluated. Conditions with any other
                        ' comparison leave bit False and never remove a record.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    bit = True
                                End If
                        End Select
                    End If
                    If bit Then
                        Me.Remove(game)
                        ' Once a record is removed, its remaining conditions are skipped so it is
                        ' not removed twice.
                        Exit For
                    End If
                Next
            Next
            ' The returned list is the same instance, now filtered.
            Return Me
        End Function
	End Class

End Namespace
