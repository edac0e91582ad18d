' Holds a list of Sae records and adds a Filter that removes in place every row failing one of the
' list's equality conditions.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC

     <Serializable()>
Public Class SaeCollection
    Inherits ActiveList(Of Sae, SaeCollection)

    Public Sub New()


    End Sub

    'SUB TO REALLY FILTER OUT THINGS (Filter is tricky with internals/externals)
    Public Function Filter() As SaeCollection

        ' Walks from the last index down so removing a row never shifts rows still to visit.
        For x As Integer = Me.Count - 1 To 0 Step -1
            Dim row As Sae = Me(x)
            'filter this
            For Each w As SubSonic.Where In wheres
                Dim iWillDelete As Boolean = False

                Dim compareTo As Object = row.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(row, Nothing)
                Select Case w.Comparison
                    Case SubSonic.Comparison.Equals
                        ' Only Equals conditions remove rows; Object.Equals also compares runtime
                        ' types, so a parameter of another numeric type never matches.
                        If Not Object.Equals(compareTo, w.ParameterValue) Then
                            iWillDelete = True
                        End If
                End Select


                If iWillDelete Then
                    Me.Remove(row)
                    Exit For
                End If


            Next

        Next
        Return Me
    End Function

End Class

End Namespace
