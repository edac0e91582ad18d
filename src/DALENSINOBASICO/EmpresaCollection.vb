' Holds a list of Empresa records and adds an in-memory Filter. The filter drops each loaded item
' that fails an equality condition in the collection's wheres list. Other comparison types are
' ignored, and the same collection instance is returned after it has been changed.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the Empresa class.
    ''' </summary>
    <Serializable()> _
    Public Class EmpresaCollection
        Inherits ActiveList(Of Empresa, EmpresaCollection)

        ''' <summary>
        ''' Walks backwards so removing an item does not shift the items still to be checked. Each
        ''' where's ColumnName must name a readable property of Empresa, because GetProperty looks
        ''' it up by that name.
        ''' </summary>
        Public Function Filter() As EmpresaCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Empresa = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False

                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)

                    If (pi.CanRead) Then
                        Dim Value As Object = pi.GetValue(item, Nothing)
                        Select Case col.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(Value, col.ParameterValue) Then
                                    remove = True
                                End If
                            Case Else
                        End Select
                    End If
                    ' Once an item is removed, the remaining conditions are skipped for it.
                    If (remove) Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
