' Holds loaded VencimentosBaseFaltasInjustificada records and narrows them in memory through
' Filter, using the list's own where conditions.
Imports System.Reflection

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
#Region "VencimentosBaseFaltasInjustificadaCollection"
''' <summary>
''' Collection Class
''' </summary>
<Serializable()> _
Public Class VencimentosBaseFaltasInjustificadaCollection
    Inherits ActiveList(Of VencimentosBaseFaltasInjustificada, VencimentosBaseFaltasInjustificadaCollection)

    ''' <summary>
    ''' Removes in place every item whose property differs from an Equals condition and returns the
    ''' same list; other comparisons never remove anything.
    ''' </summary>
    Public Function Filter() As VencimentosBaseFaltasInjustificadaCollection
        ' Iterates backwards so a removal does not skip the next item.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosBaseFaltasInjustificada = Me(i)
            For Each w As SubSonic.Where In wheres
                Dim found As Boolean = False
                ' The property is found by column name ignoring case, and an item is dropped at
                ' its first failing condition.
                Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If (found) Then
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
