' Typed SubSonic list of ConfiguracoesObsMonitorizacao records, adding an in-memory Filter that
' removes items failing the list's where conditions and returns the same, now smaller, list.
#Region "   Imports   "

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic

#End Region

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class ConfiguracoesObsMonitorizacaoCollection
        Inherits ActiveList(Of ConfiguracoesObsMonitorizacao, ConfiguracoesObsMonitorizacaoCollection)

        Public Sub New()
        End Sub

#Region "Collection Filter Function"

        Public Function Filter() As ConfiguracoesObsMonitorizacaoCollection
            ' Iterates backwards so removing an item does not shift the items not yet visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ConfiguracoesObsMonitorizacao = Me(i)
                For Each wo As SubSonic.Where In wheres
                    Dim buel As Boolean = False
                    Dim compareTo As Object
                    ' Property names come from each condition's ColumnName, read by reflection;
                    ' only Equals comparisons can remove an item, other comparisons keep it.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(wo.ColumnName)
                    If prop.CanRead Then
                        compareTo = prop.GetValue(item, Nothing)
                        Select Case wo.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals also requires matching types, so a property
                                ' holding Integer 3 does not equal a parameter holding Long 3, and
                                ' that item is removed.
                                buel = Not Object.Equals(compareTo, wo.ParameterValue)
                                Exit Select
                        End Select
                    End If
                    If buel Then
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
