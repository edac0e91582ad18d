' Holds a strongly typed list of Avaliaco records and can shrink it in memory against the Where
' constraints stored on the list.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
    ''' Strongly-typed collection for the Avaliaco class.
    ''' </summary>
    <Serializable()> _
    Public Class AvaliacoCollection
        Inherits ActiveList(Of Avaliaco, AvaliacoCollection)
        Public Sub New()
        End Sub
		
		
		''' <summary>
		''' Removes each item in place whose property, found by reflection on the constraint's
		''' column name ignoring case, does not equal the constraint value. Only Equals constraints
		''' cause removal, and the method returns the same instance.
		''' </summary>
		Public Function Filter() As AvaliacoCollection
            ' Walks backwards so that removing the item at index i does not shift items not yet
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Avaliaco = Me(i)
                For Each constraint As SubSonic.Where In wheres
                    Dim removeItem As Boolean = False
                    Dim field = item.GetType().GetProperty(constraint.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If field.CanRead Then
                        Dim itemValue = field.GetValue(item, Nothing)
                        Select Case constraint.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(itemValue, constraint.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Once an item is removed, its remaining constraints are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
        
    End Class
End Namespace
