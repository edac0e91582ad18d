' Adds to the Me_TipoIdentificacao collection an in-memory Filter that removes loaded items
' failing any Equals where clause. Each clause's column name is matched to a property ignoring
' case, and the same collection is returned.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlFragment
Imports System.Collections.Generic


Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_TipoIdentificacao class.
''' </summary>
<Serializable()> _
Public Class Me_TipoIdentificacaoCollection
    Inherits ActiveList(Of Me_TipoIdentificacao, Me_TipoIdentificacaoCollection)

    Public Function Filter() As Me_TipoIdentificacaoCollection
        ' Counting down keeps the indices of unvisited items valid after Remove.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_TipoIdentificacao = Me(i)

            ' Any single failing clause removes the item, so the clauses combine as AND.
            For Each whereClause As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If pi.CanRead Then
                    Dim propertyValue As Object = pi.GetValue(item, Nothing)

                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals needs matching types, so an Integer 2 does not equal a
                            ' Long 2 or a String "2".
                            If Not Object.Equals(propertyValue, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If

                If shouldRemove Then
                    Me.Remove(item)
                    ' Skips the remaining clauses for an item already removed.
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class

End Namespace
