Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    '''<summary>
    ''' Strongly-typed collection for the BolsaMerito class.
    '''</summary>
    <Serializable()> _
    Public Class BolsaMeritoCollection
        Inherits ActiveList(Of BolsaMerito, BolsaMeritoCollection)
        Public Sub New()
        End Sub
        
        'FOR THIS TO WORK:
        'This method only works on the current page of the collection
        '#1 - create a Where object and add it to the current collection Wheres array
        
        Public Function Filter() As BolsaMeritoCollection
             ' Walks backwards so Remove never skips an item. Items that fail any Equals condition
             ' are removed, and this same instance is returned.
             for i as Integer= Me.Count - 1 to 0 step -1
                Dim item as BolsaMerito =Me(i)
                For Each wh as Where In wheres
                    Dim columnValue As Boolean = False
                    ' ColumnName must be a property name of BolsaMerito, matched ignoring case.
                    Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    if pi.CanRead then
                        Dim val As Object = pi.GetValue(item,nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' The parameter must have the property's exact type for Equals to
                                ' match.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    columnValue = true
                                End If
                        End Select
                    End If
                    If columnValue Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
        
    End Class
End Namespace
