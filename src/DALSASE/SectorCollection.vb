Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the Sector class.
''' </summary>
<Serializable()> _
Public Class SectorCollection
    Inherits ActiveList(Of Sector, SectorCollection)
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Removes, in place, every item whose property differs from any Equals condition in wheres;
    ''' other comparison kinds never remove an item. Returns this same collection.
    ''' </summary>
    Public Function Filter() As SectorCollection

        Dim i As Integer
        ' Walks backwards so that removing an item does not shift the ones still to be visited.
        For i = Me.Count - 1 To 0 Step -1

            Dim temp As Sector = Me(i)
            For Each infoWhere As Where In Me.wheres

                ' was the value changed to something else?
                Dim changed As Boolean = False

                ' Each condition's ColumnName needs a Sector property of that name, ignoring case.
                Dim propinfo As System.Reflection.PropertyInfo = temp.[GetType]().GetProperty(infoWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                ' only test properties I can read
                If propinfo.CanRead Then

                    ' grab the property value.
                    Dim value As Object = propinfo.GetValue(temp, Nothing)

                    ' switch to decide how to do the comparison.
                    Select Case infoWhere.Comparison
                        Case Comparison.Equals

                            ' Equals is type-sensitive: a boxed Integer 5 against a Long 5 gives
                            ' False, so the item is removed.
                            If Not Object.Equals(value, infoWhere.ParameterValue) Then
                                changed = True
                            End If
                    End Select
                End If

                ' if true then the value must be deleted. 
                If changed = True Then
                    Me.Remove(temp)
                    ' Stops testing the removed item against the remaining conditions.
                    Exit For
                End If
            Next
        Next
        Return Me

    End Function

End Class

End Namespace
