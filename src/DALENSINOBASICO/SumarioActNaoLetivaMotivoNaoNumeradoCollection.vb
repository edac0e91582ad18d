' Adds an in-memory filter to a SubSonic collection of SumarioActNaoLetivaMotivoNaoNumerado
' records, dropping items whose properties fail the collection's Equals conditions, each
' condition's column name being matched to a property by reflection.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Schema
Imports System.Linq

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the SumarioActNaoLetivaMotivoNaoNumerado class.
''' </summary>
<Serializable()> _
Public Class SumarioActNaoLetivaMotivoNaoNumeradoCollection
    Inherits ActiveList(Of SumarioActNaoLetivaMotivoNaoNumerado, SumarioActNaoLetivaMotivoNaoNumeradoCollection)
    Public Sub New()
    End Sub
    	
	Public Function Filter() As SumarioActNaoLetivaMotivoNaoNumeradoCollection
        ' Walks backwards so removing item i leaves the indexes still to visit unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As SumarioActNaoLetivaMotivoNaoNumerado = Me(i)
            For Each w As Where In wheres
                Dim Remove As Boolean = False
                Dim prop As PropertyInfo = item.[GetType]().GetProperty(w.ColumnName)
                If prop.CanRead Then
                    Dim compare As Object = prop.GetValue(item, Nothing)

                    ' Only Equals conditions are tested; any other comparison never removes an
                    ' item.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(compare, w.ParameterValue) Then
                                Remove = True
                            End If
                    End Select
                End If

                If Remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, so this item's remaining conditions are
                    ' skipped.
                    Exit For
                End If
            Next
        Next
        ' Returns the same, now smaller instance rather than a copy.
        Return Me
    End Function
	
End Class
End Namespace
