' Trims an in-memory SubSonic list of JustificacoesWeb records against the Where conditions stored
' on the list, without querying again.
Option Strict On
Option Explicit On

Imports SubSonic
Imports System
Imports System.Collections.Generic
Imports System.Reflection

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class JustificacoesWebCollection
    Inherits ActiveList(Of JustificacoesWeb, JustificacoesWebCollection)
    Public Sub New()
    End Sub

    ' Metodo criado para remover objectos em memoria
    Public Function Filter() As JustificacoesWebCollection

        ' Walks backwards so that removing an item never shifts indexes still to be visited.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As JustificacoesWeb = Me(i)
            For Each where As Where In Me.wheres
                Dim remove As Boolean = False
                Dim pInfo As PropertyInfo = (item).GetType.GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pInfo.CanRead Then
                    Dim val As Object = pInfo.GetValue(item, Nothing)

                    ' Only Equals conditions remove items; every other comparison keeps them.
                    Select Case where.Comparison
                        Case Comparison.Equals

                            ' Object.Equals also compares types, so a boxed Int32 5 does not equal
                            ' an Int64 5.
                            If Not Object.Equals(val, where.ParameterValue) Then

                                remove = True
                            End If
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

End Class
End Namespace
