' Holds D_PostoAcessoSIGE records and can prune them in memory against the collection's Where
' conditions. Filter matches each ColumnName to a public property by reflection, ignoring case.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the D_PostoAcessoSIGE class.
''' </summary>
<Serializable()> _
Public Class D_PostoAcessoSIGECollection
    Inherits ActiveList(Of D_PostoAcessoSIGE, D_PostoAcessoSIGECollection)

    Public Sub New()
    End Sub

#Region " Private  "
    Public Function Filter() As D_PostoAcessoSIGECollection
        ' Walking the indexes downward means a removal never shifts an item still to be visited.
        For index As Integer = Me.Count - 1 To 0 Step -1
            Dim item As D_PostoAcessoSIGE = Me(index)

            For Each w As Where In Me.wheres
                Dim removeItem As Boolean = False
                ' ColumnName must match a property name, ignoring case.
                Dim p As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim _val As Object = p.GetValue(item, Nothing)
                    ' Only Comparison.Equals is applied, so any other comparison keeps the item.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares types, so an Integer 5 tested against a
                            ' Long 5 gets removed.
                            If Not Object.Equals(_val, w.ParameterValue) Then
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
#End Region

End Class
End Namespace
