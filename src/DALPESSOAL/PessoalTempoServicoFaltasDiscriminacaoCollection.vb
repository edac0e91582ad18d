' Filters this list of entries in place against the inherited wheres conditions. Reflection reads
' the named property of each entry, entries failing any Equals condition are dropped, and then the
' list itself is returned.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Controlled collection class for PessoalTempoServicoFaltasDiscriminacao
''' </summary>
<System.Serializable()> _
Public Class PessoalTempoServicoFaltasDiscriminacaoCollection
    Inherits ActiveList(Of PessoalTempoServicoFaltasDiscriminacao, PessoalTempoServicoFaltasDiscriminacaoCollection)
    Public Sub New()
    End Sub
#Region "Filterable"
#Region "Filter"
    Public Function Filter() As PessoalTempoServicoFaltasDiscriminacaoCollection
        For index = Me.Count - 1 To 0 Step -1
            Dim item = Me(index)
            For Each column In wheres
                Dim remove As Boolean = False
                ' Column names are matched to public instance properties ignoring case, so a
                ' condition written in lower case still finds a property spelled with capitals.
                Dim propInfo As PropertyInfo = item.GetType.GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case column.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values including their type, so an
                            ' Integer 5 against a Long 5 counts as unequal and the entry is
                            ' removed; conditions with any other Comparison never remove an entry.
                            If Not Object.Equals(val, column.ParameterValue) Then
                                remove = True
                            End If
                        Case Else
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
#End Region
#End Region
End Class
End Namespace
