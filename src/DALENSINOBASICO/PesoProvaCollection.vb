' Holds a typed SubSonic ActiveList of PesoProva records and adds Filter, which removes, in
' memory, each item that fails an Equals condition in the list's wheres.
#Region " Namespaces "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
#End Region

Namespace LorroTix.DALENSINOBASICO

#Region " Class PesoProvaCollection"

    <Serializable()> _
    Public Class PesoProvaCollection
        Inherits ActiveList(Of PesoProva, PesoProvaCollection)


        Public Sub New()

        End Sub

        ' Filters an existing collection based on the set criteria. This is an in-memory filter
        Public Function Filter() As PesoProvaCollection
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PesoProva = Me(i)
                For Each w As Where In wheres

                    Dim bDelete As Boolean = False
                    ' Reads the item's property named by the condition's column name through
                    ' reflection. Only Equals comparisons can remove an item; other comparison
                    ' types leave it in place.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    bDelete = True
                                End If
                        End Select
                    End If

                    ' Once an item is removed, its remaining conditions are skipped.
                    If bDelete Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same collection, now changed in place, not a filtered copy.
            Return Me
        End Function

    End Class

#End Region

End Namespace
