' Provides the list type for LicencaWeb active records, with a Filter that removes, in place,
' every loaded item failing an Equals where stored on the list. Property lookup here ignores case
' and covers public instance members only.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
    ''' Collection class for the LicencaWeb active record.
    ''' </summary>
    <Serializable()> _
  Public Class LicencaWebCollection
        Inherits ActiveList(Of LicencaWeb, LicencaWebCollection)
        Public Sub New()
        End Sub
		
		''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>LicencaWebCollection</returns>
		Public Function Filter() As LicencaWebCollection
            ' Iterates backwards so that removals do not skip the next item.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LicencaWeb = Me(i)
                For Each currentWhere As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' IgnoreCase lets a where named in any letter case, such as "nome" or "Nome",
                    ' find the matching property.
                    Dim prop As PropertyInfo = item.GetType().GetProperty(currentWhere.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Select Case currentWhere.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Only Equals wheres are tested. An item stays unless its boxed
                                ' value differs from the parameter.
                                If Not Object.Equals(val, currentWhere.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        ' Stops checking the remaining wheres once the item has been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
	
End Namespace
