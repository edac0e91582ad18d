' Filters the collection in place, removing each item that fails an Equals clause in wheres, and
' returns the same instance.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic

Namespace LorroTix.TORMERIO
    <Serializable()> _
    Public Class Habilitacao2CicloSecundarioCollection
        Inherits ActiveList(Of Habilitacao2CicloSecundario, Habilitacao2CicloSecundarioCollection)

        Public Function Filter() As Habilitacao2CicloSecundarioCollection
            ' Walking backwards keeps the indexes of unvisited items valid when Remove shifts
            ' later items down.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Habilitacao2CicloSecundario = Me(i)
                For Each clause As Where In wheres
                    Dim remove As Boolean = False

                    ' The lookup ignores case, so a clause's column name need not match the
                    ' property's casing.
                    Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(clause.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals clauses are tested, so any other comparison keeps the item.
                        Select Case clause.Comparison

                        Case Comparison.Equals
                            If Not Object.Equals(val, clause.ParameterValue) Then
                                remove = True
                            End If

                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' One failing clause removes the item, so the remaining clauses are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
