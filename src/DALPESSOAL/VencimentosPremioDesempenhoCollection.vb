' A typed SubSonic list of VencimentosPremioDesempenho records; Filter removes, in place, the
' items that fail the list's stored where conditions and returns the same list.
Option Explicit On 

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosPremioDesempenho class.
''' </summary>
<Serializable()> _
Public Class VencimentosPremioDesempenhoCollection
    Inherits ActiveList(Of VencimentosPremioDesempenho, VencimentosPremioDesempenhoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks backwards so that removing an item never shifts items not yet visited; each where is
    ''' matched to a public property by name, ignoring case.
    ''' </summary>
    Public Function Filter() As VencimentosPremioDesempenhoCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosPremioDesempenho = Me(i)
            For Each w As Where In wheres
                Dim shouldRemove As Boolean = False
                Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    ' Only Equals is tested; other comparisons never remove an item. Example: a
                    ' where on Fk equal to 5 keeps only items whose value equals 5.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class


End Namespace
