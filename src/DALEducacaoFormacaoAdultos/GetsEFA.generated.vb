' A typed SubSonic list of Matricula records, with an in-memory Filter that removes the items that
' fail the list's where clauses.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports Newtonsoft
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization


Namespace LorroTix.DALEducacaoFormacaoAdultos

    ''' <summary>
    ''' Strongly-typed collection for the Matricula class.
    ''' </summary>
    <Serializable()> _
    Public Class MatriculaCollection
        Inherits ActiveList(Of Matricula, MatriculaCollection)

        Public Function Filter() As MatriculaCollection
            ' Walks the list backward so that removing an item does not shift the indexes still to
            ' be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Matricula = Me(i)
                For Each where As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Finds the property named by the clause's column by reflection, ignoring
                    ' case. Only Equals comparisons can remove an item; clauses with any other
                    ' comparison kind keep it.
                    Dim p As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim value As Object = p.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares boxed values, so a parameter of a
                                ' different type, such as a Long against an Integer property,
                                ' counts as a mismatch.
                                If Not Object.Equals(value, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If

                    ' Once the item is removed, Exit For skips its remaining clauses.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Filters the list in place and returns the same instance.
            Return Me
        End Function
    End Class

End Namespace
