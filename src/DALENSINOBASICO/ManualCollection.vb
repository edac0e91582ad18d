Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
    <Serializable> _
    Public Class ManualCollection
        Inherits ActiveList(Of Manual, ManualCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes in place every item for which some Equals condition's ParameterValue differs
        ''' from the item's property value, then returns this same list.
        ''' </summary>
        Public Function Filter() As ManualCollection
            ' The loop walks backwards so that removing an item does not shift indexes that are
            ' still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Manual = Me(i)

                'loop this list and set the parameters to
                'whatever's in the object. We're looking at
                'just equals here - you can tweak this to 
                'do whatever you'd like

                For Each [where] As Where In Me.wheres
                    Dim isMatch As Boolean = False
                    ' ColumnName is looked up as a property name by reflection, so it must match
                    ' the property's spelling, ignoring case.
                    Dim prop As PropertyInfo = item.[GetType]().GetProperty([where].ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim propValue As Object = prop.GetValue(item, Nothing)
                        Select Case [where].Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(propValue, [where].ParameterValue) Then
                                    isMatch = True
                                    Exit Select
                                End If
                        End Select
                    End If

                    If isMatch Then
                        Me.Remove(item)
                        ' One differing condition is enough to remove the item, so its remaining
                        ' conditions are skipped.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function
    End Class

End Namespace
