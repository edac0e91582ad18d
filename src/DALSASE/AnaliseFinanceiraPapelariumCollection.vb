' Supplies a list type for AnaliseFinanceiraPapelarium records whose Filter prunes loaded items in
' memory, removing any item whose matching property fails an Equals condition in the list's wheres
' and returning the same list.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic

Imports SubSonic
Imports SubSonic.Utilities

Imports System.ComponentModel.DataAnnotations
#End Region

Namespace LorroTix.DALSASE

#Region "Collection"
<Serializable()> _
Public Class AnaliseFinanceiraPapelariumCollection
    Inherits ActiveList(Of AnaliseFinanceiraPapelarium, AnaliseFinanceiraPapelariumCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As AnaliseFinanceiraPapelariumCollection
        ' Backward iteration keeps the indices of unchecked items stable as others are removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim o As AnaliseFinanceiraPapelarium = Me(i)
            For Each w As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' The value and its boxed type must both match for the item to stay;
                            ' other comparison kinds never remove it.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(o)
                    ' A removed item skips its remaining conditions.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
#End Region

End Namespace
