' Gives a typed collection of Sinistro records that can also be narrowed in memory. Filter goes
' over the items already in the list, reads the property named by each stored Where condition
' through reflection, and removes any item that fails an equality condition, so the list itself is
' changed and returned.
Option Infer On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the Sinistro class.
''' </summary>
<Serializable()> _
Public Class SinistroCollection
    Inherits ActiveList(Of Sinistro, SinistroCollection)

    Public Sub New()
    End Sub


        ''' <summary>
        ''' Only SubSonic.Comparison.Equals conditions are checked; conditions with any other
        ''' comparison never remove an item.
        ''' </summary>
        Public Function Filter() As SinistroCollection
            ' Walks from the end so that removing an item does not shift the positions still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Sinistro = Me(i)
                For Each wh As SubSonic.Where In Me.wheres
                    Dim bMatch As Boolean = False
                    ' The property lookup ignores case, so a Where on "fk_aluno" finds a property
                    ' named Fk_Aluno.
                    Dim testVal As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If testVal.CanRead Then
                        Dim colValue As Object = testVal.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            ' Equals also compares types, so an Integer 5 does not equal a Long 5.
                            ' A Nothing colValue matches only a Nothing parameter value.
                            Case SubSonic.Comparison.Equals
                                'The = IS handler
                                If Not Object.Equals(colValue, wh.ParameterValue) Then
                                    bMatch = True
                                End If
                        End Select

                    End If
                    ' Exit For stops checking further conditions once the item is removed, so it
                    ' is never removed twice.
                    If bMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

End Class

End Namespace
