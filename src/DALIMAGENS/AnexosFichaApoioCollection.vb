' Filters the AnexosFichaApoio list in place against its stored Where conditions. Each entry whose
' named property fails an Equals condition is removed.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic

Namespace LorroTix.DALIMAGENS
	''' <summary>
	''' Strongly-typed collection for the AnexosFichaApoio class.
	''' </summary>
    <Serializable()> _
	Public Class AnexosFichaApoioCollection
        Inherits ActiveList(Of AnexosFichaApoio, AnexosFichaApoioCollection)
		Public Sub New()
		End Sub

        Public Function Filter() As AnexosFichaApoioCollection
            ' Walks backward so that removing an entry never shifts the indices that are still to
            ' be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim entry As AnexosFichaApoio = Me(i)
                For Each condition As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' The property lookup ignores case, so a condition's column name need not
                    ' match the property's casing.
                    Dim pi As System.Reflection.PropertyInfo = entry.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(entry, Nothing)
                        ' Only Equals is evaluated here, and any other comparison leaves the entry
                        ' in place.
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, condition.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(entry)
                        ' Stops checking conditions after the first failure, since the entry has
                        ' already been removed.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, now reduced, rather than a filtered copy.
            Return Me
        End Function

	End Class
End Namespace
