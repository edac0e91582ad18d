' Collection type for D_LogHorario records, whose Filter removes in place each loaded item that
' fails any Equals condition in wheres and returns the same collection.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web


Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the D_LogHorario class.
	''' </summary>
    <Serializable()> _
	Public Class D_LogHorarioCollection
        Inherits ActiveList(Of D_LogHorario, D_LogHorarioCollection)
		Public Sub New()
		End Sub

        Public Function Filter() As D_LogHorarioCollection
            ' Runs backward so that removals do not skip items.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As D_LogHorario = Me(i)
                For Each _where As [Where] In Me.wheres
                    Dim removeItem As Boolean = False
                    Dim property_Renamed As Reflection.PropertyInfo = item.GetType().GetProperty(_where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If property_Renamed.CanRead Then
                        Dim val As Object = property_Renamed.GetValue(item, Nothing)
                        Select Case _where.Comparison
                            ' Only Equals conditions remove items; a condition with any other
                            ' comparison keeps the item.
                            Case Comparison.Equals
                                If Not Object.Equals(val, _where.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Stops checking conditions once the item has been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

	End Class
End Namespace
