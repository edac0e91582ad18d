' Holds a list of DatasBloqueamentoPropostasAvaliacaoIntercalar records and can narrow that list
' in memory. Filter drops each item that fails an equality condition in the collection's where
' list.
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.HttpServerUtility
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SubSonic
Imports LorroTix.Shared
Imports Newtonsoft.Json
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO

#Region " Collection "
    <Serializable()> _
    Public Class DatasBloqueamentoPropostasAvaliacaoIntercalarCollection
        Inherits ActiveList(Of DatasBloqueamentoPropostasAvaliacaoIntercalar, DatasBloqueamentoPropostasAvaliacaoIntercalarCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As DatasBloqueamentoPropostasAvaliacaoIntercalarCollection
            ' Walks backwards so that removing an item does not shift the items still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim o As DatasBloqueamentoPropostasAvaliacaoIntercalar = Me(i)
                For Each w As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Finds a public instance property whose name matches the where's column name,
                    ' ignoring case.
                    Dim pi As PropertyInfo = o.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(o, Nothing)
                        ' Only Equals conditions remove items. Any other comparison is ignored.
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals is type-sensitive: a boxed Integer 5 does not
                                ' equal a boxed Long 5, so that item would be removed.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        ' Once the item is removed, Exit For stops checking the remaining
                        ' conditions.
                        Me.Remove(o)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same, now reduced, collection rather than a copy.
            Return Me
        End Function

    End Class
#End Region

End Namespace
