' Holds a list of SeguroViagem records and can prune it in memory against the collection's where
' clauses. For each item it reads the property named by each clause through reflection and drops
' the item when an Equals comparison fails.
#Region "Uses statements"
Imports System
Imports System.Data
Imports System.Reflection
Imports System.Collections.Generic

Imports SubSonic

Imports SubSonic.Utilities
Imports SubSonic.Where
Imports SubSonic.Comparison
Imports SubSonic.Constants
Imports SubSonic.DataProviders


#End Region

Namespace LorroTix.DALSASE
	<Serializable()> _
	Public Class SeguroViagemCollection
		Inherits ActiveList(Of SeguroViagem, SeguroViagemCollection)

    Public Sub New()
    End Sub

	 ''' <summary>
	 ''' Removes items from this list and returns the same instance, so the list is changed in
	 ''' place.
	 ''' </summary>
	 Public Function Filter() As SeguroViagemCollection

        ' Walks backwards so that removing an item does not shift the positions of items still to
        ' be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As SeguroViagem = Me(i)

            For Each whereClause As Where In Me.wheres
                Dim shouldRemove As Boolean = False

                Dim prop As PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    ' Only Equals comparisons can remove an item; a clause with any other
                    ' comparison leaves it in the list.
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If

                    End Select

                    If shouldRemove Then
                        Me.Remove(item)
                        ' Leaves the clause loop once the item is removed, so later clauses are
                        ' not tested against it.
                        Exit For
                    End If
                End If

            Next

        Next

        Return Me
    End Function


End Class
End Namespace
