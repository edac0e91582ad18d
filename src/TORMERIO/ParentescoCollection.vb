' Holds a typed list of Parentesco records, and Filter removes the records that fail the list's
' stored Where conditions, comparing property values found by reflection. Only the Equals
' comparison can remove an item, so any other comparison keeps every item.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Data

Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the Parentesco class.
''' </summary>
<Serializable()> _
Public Class ParentescoCollection
    Inherits SubSonic.ActiveList(Of Parentesco, ParentescoCollection)

    Public Sub New()
    End Sub

#Region "Filters"
    Public Overloads Function Filter() As ParentescoCollection
        Dim i As Integer

        ' Walks backwards so that removing item i does not shift the items still to be visited.
        For i = Me.Count - 1 To 0 Step -1
            Dim item As Parentesco = Me(i)

            For Each where As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' Finds the property by column name, ignoring case.
                Dim prop As System.Reflection.PropertyInfo = item.[GetType].GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' Once one condition fails, the item is removed and its remaining conditions
                    ' are skipped.
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function
#End Region

End Class
End Namespace
