' Narrows an in-memory list of SumariosActividadesNaoLectivasFalta records: Filter checks each
' item against the list's stored where conditions through reflection and removes items that fail.
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports SubSonic
Imports System.Web

Namespace LorroTix.DALENSINOBASICO
<Serializable>
Public Class SumariosActividadesNaoLectivasFaltaCollection
    Inherits ActiveList(Of SumariosActividadesNaoLectivasFalta, SumariosActividadesNaoLectivasFaltaCollection)
	Public Sub New()

    End Sub

    Public Function Filter() As SumariosActividadesNaoLectivasFaltaCollection
        ' Walks indices downward so removing the current item never shifts the ones still to
        ' visit.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As SumariosActividadesNaoLectivasFalta = Me(i)
            For Each Where As Where In Me.wheres
                Dim remove As Boolean = False
                Dim val = item.GetType().GetProperty(Where.ColumnName)
                If val.CanRead Then
                    Dim testval = val.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item; other comparisons keep it.
                    Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(testval, Where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    'remove the item
                    Me.Remove(item)
                    ' One failed condition removes the item, so its remaining conditions are
                    ' skipped.
                    Exit For
                End If

            Next
        Next
        ' Returns this same instance, changed in place.
        Return Me
    End Function
End Class
End Namespace
