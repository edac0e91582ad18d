' Provides a typed SubSonic list of LicencaWeb records, plus an in-memory filter. Filter checks
' each item against the list's where conditions by reading the matching property through
' reflection, and removes the item in place when a condition is not met.
Option Explicit On 
Option Strict On

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.SqlClient

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Strongly-typed collection for the LicencaWeb class.
    ''' </summary>
    <Serializable()> _
    Public Class LicencaWebCollection
        Inherits ActiveList(Of LicencaWeb, LicencaWebCollection)
        Public Sub New()
        End Sub


#Region " Filter "
        Public Function Filter() As LicencaWebCollection
            ' Walks from the end so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Count - 1 To 0 Step -1
                Dim item As LicencaWeb = Me(i)
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    ' Finds the property whose name matches the where column, ignoring case, so
                    ' "fk_x" matches a property named Fk_X.
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        Dim value As Object = p.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; any other comparison leaves
                        ' it in the list.
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once one condition fails, the item is gone, so its remaining conditions
                        ' are skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list, now narrowed, rather than a copy.
            Return Me
        End Function

#End Region
    End Class
End Namespace
