' Defines a serializable list of Me_Qzp records. Its Filter method removes, in memory, each loaded
' item whose property value is not equal to the value of one of the list's Equals where
' conditions, scanning from the last item down and returning the same list.
#Region "Table Wrapper Class"
Imports System
Imports SubSonic
Imports System.Collections.Generic
Imports System.Data
Imports System.Reflection
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALPESSOAL
#Region "ME_QZP CollectionWrapper"
    <Serializable()> _
Public Class Me_QzpCollection
        Inherits ActiveList(Of Me_Qzp, Me_QzpCollection)

        Public Function Filter() As Me_QzpCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_Qzp = Me(i)

                For Each column As Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' Case-insensitive lookup by column name.
                    Dim pi As PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        Select Case column.Comparison
                            Case Comparison.Equals
                                ' Values must match in type too, so an Integer 5 fails a condition
                                ' given as the string "5".
                                If Not Object.Equals(value, column.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
#End Region

End Namespace
#End Region
