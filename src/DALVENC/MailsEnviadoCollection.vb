' Provides the typed SubSonic list of MailsEnviado records. Its Filter method removes, in place,
' each item whose property fails an equality criterion in the inherited wheres list, and then
' returns the same collection.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Web.Caching
Imports System.Collections.Generic

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the MailsEnviado class.
''' </summary>
<Serializable()> _
Public Class MailsEnviadoCollection
    Inherits ActiveList(Of MailsEnviado, MailsEnviadoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>MailsEnviadoCollection</returns>
    Public Function Filter() As MailsEnviadoCollection
        Dim i As Integer

        ' Walking backwards keeps unvisited indexes valid as items are removed.
        For i = Me.Count - 1 To 0 Step -1

            Dim item As MailsEnviado
            item = Me(i)

            Dim w As SubSonic.Where

            For Each w In Me.wheres

                Dim remove As Boolean = False
                Dim iValue As Object

                ' Criterion column names must equal property names, ignoring case.
                Dim propInf As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (propInf.CanRead) Then
                    iValue = propInf.GetValue(item, Nothing)
                    ' Only Comparison.Equals removes items, and a value matches only when both its
                    ' type and its value equal those of the property.
                    Select Case w.Comparison

                        Case Comparison.Equals
                            If (Not Object.Equals(iValue, w.ParameterValue)) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' After a removal, the rest of the criteria for this item are skipped.
                    Exit For
                End If

            Next

        Next

        Return Me
    End Function

End Class

End Namespace
