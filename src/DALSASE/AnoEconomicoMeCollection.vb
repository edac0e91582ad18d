' Holds a list of AnoEconomicoMe records loaded through SubSonic and lets a loaded list be
' narrowed in memory. Filter reads each item's properties by reflection, compares them against the
' list's where clauses, and removes in place any item that fails an Equals where.
Imports System
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the AnoEconomicoMe class.
''' </summary>
<Serializable()> _
Public Class AnoEconomicoMeCollection
    Inherits ActiveList(Of AnoEconomicoMe, AnoEconomicoMeCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As AnoEconomicoMeCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AnoEconomicoMe = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' The lookup is made once, by name and ignoring case, so each where's column name
                ' must match a public readable property of AnoEconomicoMe.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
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
