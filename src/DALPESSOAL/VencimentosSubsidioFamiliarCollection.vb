' Holds a list of VencimentosSubsidioFamiliar records and narrows it in memory against the list's
' where conditions, reading each named property through reflection.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosSubsidioFamiliar class.
''' </summary>
<Serializable()> _
Public Class VencimentosSubsidioFamiliarCollection
    Inherits ActiveList(Of VencimentosSubsidioFamiliar, VencimentosSubsidioFamiliarCollection)

    Public Function Filter() As VencimentosSubsidioFamiliarCollection

        ' Walks backwards so that removing an item does not shift the indexes still to be visited.
        ' A record is dropped at the first Equals condition it fails; for example, a condition
        ' value of 3 removes a record whose property reads 4.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosSubsidioFamiliar = Me(i)

            For Each test As Where In wheres

                Dim remove As Boolean = False
                ' The lookup ignores case, so a condition column name matches the property
                ' regardless of its casing.
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)


                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)

                    Select Case test.Comparison

                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, test.ParameterValue) Then

                                remove = True
                            End If
                            Exit Select


                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    Exit For
                End If


            Next
        Next

        Return Me
    End Function

End Class

End Namespace
