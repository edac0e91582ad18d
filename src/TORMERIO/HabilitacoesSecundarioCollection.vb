' Typed SubSonic list of HabilitacoesSecundario records, whose Filter removes items that fail an
' Equals clause in the inherited wheres list, comparing through reflection.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the HabilitacoesSecundario class.
''' </summary>
<Serializable()> _
Public Class HabilitacoesSecundarioCollection
    Inherits ActiveList(Of HabilitacoesSecundario, HabilitacoesSecundarioCollection)
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Edits this list in place and returns it; clauses of any other comparison kind remove
    ''' nothing.
    ''' </summary>
    Public Function Filter() As HabilitacoesSecundarioCollection
        ' Walks backwards so that removals do not shift indices still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As HabilitacoesSecundario = Me(i)
            For Each col As SubSonic.Where In wheres
                Dim remove As Boolean = False
                Dim p As System.Reflection.PropertyInfo = (item).GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (p.CanRead) Then
                    Dim val As Object = p.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                        Case Else
                    End Select
                End If
                ' After the first failing clause the item is removed and its remaining clauses are
                ' skipped.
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
