' Typed list of LinhaHabilitacaoModulo records. Its Filter method applies the list's stored where
' conditions to items already in memory, reading each item's matching property through reflection
' and removing items that fail a condition. The list changes in place and is returned for
' chaining.
Option Explicit On 
Option Strict On

Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Web
Imports System.Reflection
Imports System.Data
Imports System.Data.Common
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SubSonicExtensions


Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class LinhaHabilitacaoModuloCollection
        Inherits ActiveList(Of LinhaHabilitacaoModulo, LinhaHabilitacaoModuloCollection)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function Filter() As LinhaHabilitacaoModuloCollection
        ' Walks from the last index down, so removing an item does not shift any item that has not
        ' been visited yet.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As LinhaHabilitacaoModulo = Me(i)
            For Each w As Where In wheres
                Dim Remove As Boolean = False
                ' Each condition's ColumnName must be a readable property name of the item type,
                ' ignoring case.
                Dim prop As PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim propval As Object = prop.GetValue(item, Nothing)
                    ' Only Equals comparisons are evaluated; a condition with any other Comparison
                    ' never removes an item.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(propval, w.ParameterValue) Then
                                Remove = True
                            End If
                    End Select
                End If
                ' One failed condition is enough: the item is removed and its remaining conditions
                ' are skipped.
                If Remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
