Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALPESSOAL
#Region "DiretorCicloDocenteCollection"
''' <summary>
''' Collection of DiretorCicloDocente
''' </summary>
<Serializable()> _
Partial Public Class DiretorCicloDocenteCollection
    Inherits ActiveList(Of DiretorCicloDocente, DiretorCicloDocenteCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>DiretorCicloDocenteCollection</returns>
    Public Function Filter() As DiretorCicloDocenteCollection
        ' Same in-place filter as DiretorCicloCollection.Filter. It walks backwards so removals
        ' skip nothing, applies only Equals criteria, and matches ColumnName against property
        ' names ignoring case.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DiretorCicloDocente = Me(i)
            For Each whereItem As Where In Me.wheres
                Dim removeItem As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propValue As Object = pi.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            ' This is a boxed Equals, so the parameter must have the property's
                            ' exact type.
                            If Not Object.Equals(propValue, whereItem.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
#End Region
End Namespace
