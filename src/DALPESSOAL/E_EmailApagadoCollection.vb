Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALPESSOAL
''' <summary>
''' A strongly-typed collection of E_EmailApagado instances.
''' </summary>
<Serializable()> _
Public Class E_EmailApagadoCollection
    Inherits ActiveList(Of E_EmailApagado, E_EmailApagadoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes in place each item that fails an Equals condition in wheres, and returns this same
    ''' collection rather than a copy.
    ''' </summary>
    Public Function Filter() As E_EmailApagadoCollection
        ' Runs backwards so that each removal leaves the indexes still to be visited unchanged.
        For x As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As E_EmailApagado = Me(x)
            For Each whereClause As Where In wheres
                'Using reflection get the property of the object and compare to the value in the where
                Dim isMatch As Boolean = False
                Dim propertyInfo As System.Reflection.PropertyInfo = obj.[GetType]().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propertyInfo.CanRead Then
                    Dim val As Object = propertyInfo.GetValue(obj, Nothing)
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            ' Only Equals is checked. An item is removed when its value differs,
                            ' and any other comparison keeps the item.
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                isMatch = True
                            End If
                            Exit Select
                    End Select
                End If
                If isMatch Then
                    'No match - this object should be removed from the collection
                    Me.Remove(obj)
                    ' The item is already removed, so its remaining conditions are skipped.
                    Exit For
                End If
            Next

        Next
        Return Me
    End Function



End Class

End Namespace
