' Holds ExportacaoMISILOG records from the DALPESSOAL namespace in an ActiveList collection. It
' adds an in-place filter that drops items failing the collection's equality criteria.
Option Strict Off
Option Explicit On
Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq.Expressions

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Strongly-typed collection for the ExportacaoMISILOG class.
    ''' </summary>
    <Serializable()> _
    Partial Public Class ExportacaoMISILOGCollection
        Inherits ActiveList(Of DALPESSOAL.ExportacaoMISILOG, ExportacaoMISILOGCollection)
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>ExportacaoMISILOGCollection</returns>
        Function Filter() As ExportacaoMISILOGCollection
            ' Iterates backwards so that removals never shift items not yet visited.
            For i As Integer = Me.Count() To 1 Step -1
                Dim item As DALPESSOAL.ExportacaoMISILOG = Me(i - 1)
                For Each wh As Where In wheres
                    Dim bln As Boolean = False
                    ' Criteria are matched to properties by name, ignoring case.
                    Dim test As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If test.CanRead Then
                        Dim val As Object = test.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Only equality is checked; an item is removed when its property
                                ' value differs from the criterion's value, and any other kind of
                                ' comparison keeps it.
                                If Not Object.Equals(val, wh.ParameterValue) Then bln = True
                        End Select
                    End If
                    If bln Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same collection, changed in place.
            Return Me
        End Function
    End Class

End Namespace
