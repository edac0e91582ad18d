#Region "Imports"

Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

#End Region

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Strongly-typed collection for the PreMatriculasDisciplinas10ano class.
	''' </summary>
	<Serializable> _
	Public Class PreMatriculasDisciplinas10anoCollection
    Inherits ActiveList(Of PreMatriculasDisciplinas10ano, PreMatriculasDisciplinas10anoCollection)
    Public Sub New()

    End Sub

    Public Function Filter() As PreMatriculasDisciplinas10anoCollection
        ' Walks backwards so that removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PreMatriculasDisciplinas10ano = Me(i)
            For Each wt As Where In wheres
                Dim isMatch As Boolean = True
                ' Looks up the property named in ColumnName, ignoring case, so a condition may
                ' use the property name or the database column name, which differ only in case.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions can reject an item. Any other comparison leaves it in
                    ' place.
                    Select Case wt.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wt.ParameterValue) Then
                                isMatch = False
                            End If
                    End Select
                End If
                If Not isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Filters in place and returns this same collection, not a copy.
        Return Me
    End Function

End Class

End Namespace
