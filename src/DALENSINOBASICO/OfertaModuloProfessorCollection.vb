' Holds a list of OfertaModuloProfessor records and can filter it in memory against the
' where-conditions the list carries. Filter removes every item whose property value fails an
' equality condition and returns the same list.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the OfertaModuloProfessor class.
    ''' </summary>
    <Serializable()> _
    Public Class OfertaModuloProfessorCollection
        Inherits ActiveList(Of OfertaModuloProfessor, OfertaModuloProfessorCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Filters the list in place and returns Me. Only Equals comparisons remove items, so
        ''' conditions of any other kind let every item through.
        ''' </summary>
        Public Function Filter() As OfertaModuloProfessorCollection
            ' Walks backwards so that removing item i leaves the indexes of the items still to be
            ' checked unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As OfertaModuloProfessor = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Looks up, by reflection, the property named exactly like the condition's
                    ' column.
                    Dim colValue As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(col.ColumnName)

                    If colValue.CanRead Then
                        Dim val As Object = colValue.GetValue(item, Nothing)
                        ' Equality uses Object.Equals, so a boxed Integer 5 does not equal a boxed
                        ' Long 5.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    remove = True
                                End If
                                Exit Select
                        End Select
                    End If
                    If remove Then
                        ' The item fails at its first unmet condition and is removed, and the
                        ' remaining conditions are skipped.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

End Namespace
