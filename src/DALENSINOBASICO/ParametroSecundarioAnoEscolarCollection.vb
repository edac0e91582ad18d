' Holds a list of ParametroSecundarioAnoEscolar records, with Filter pruning items in memory
' against the list's stored Where conditions instead of querying the database again.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic


Namespace LorroTix.DALENSINOBASICO


    '''<summary>
    '''Strongly-typed collection for the ParametroSecundarioAnoEscolar class.
    '''</summary>
    <Serializable()> _
    Public Class ParametroSecundarioAnoEscolarCollection
        Inherits ActiveList(Of ParametroSecundarioAnoEscolar, ParametroSecundarioAnoEscolarCollection)
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Returns the same list after removing in place every item that fails any Equals
        ''' condition; conditions with other comparison types never cause a removal.
        ''' </summary>
        Public Function Filter() As ParametroSecundarioAnoEscolarCollection
            ' Walking backwards keeps indices of unvisited items stable as items are removed.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ParametroSecundarioAnoEscolar = Me(i)
                For Each wh As Where In Me.wheres
                    Dim found As Boolean = False

                    ' The column name is matched to a property ignoring case, so "ordem" finds
                    ' Ordem.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Found marks a mismatch, e.g. a condition Ordem = 3 removes an
                                ' item whose Ordem is 5.
                                If Not Object.Equals(val, wh.ParameterValue) Then found = True
                        End Select
                    End If
                    If found Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
End Namespace
