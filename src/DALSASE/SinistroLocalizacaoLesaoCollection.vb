' Gives SinistroLocalizacaoLesao records a typed SubSonic list whose Filter removes, in memory,
' the items that fail an Equals where clause.
Imports SubSonic

Namespace LorroTix.DALSASE
#Region " Schema "
''' <summary>
''' Strongly-typed collection for the SinistroLocalizacaoLesao class.
''' </summary>
<Serializable()> _
Public Class SinistroLocalizacaoLesaoCollection
    Inherits ActiveList(Of SinistroLocalizacaoLesao, SinistroLocalizacaoLesaoCollection)

    ''' <summary>
    ''' Walks the list backwards so removals do not skip items, and drops an item at its first
    ''' failing clause. A clause with a comparison other than Equals removes nothing, and this same
    ''' list is returned.
    ''' </summary>
    Public Function Filter() As SinistroLocalizacaoLesaoCollection
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As SinistroLocalizacaoLesao = Me(i)
            For Each whereClause As Where In Me.wheres
                Dim removeItem As Boolean = False
                Dim propInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereClause.ColumnName)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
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
