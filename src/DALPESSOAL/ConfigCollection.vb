''
' This is a Complex List class. Complex Lists are only regenerated once. 
' They have strongly typed Filter() methods but are using the pattern.
' Complex Lists should not have business rules, only relationships should exist here.
'
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    <Serializable()> _
    Public Class ConfigCollection
        Inherits ActiveList(Of DALVENC.Config, ConfigCollection)
        Public Sub New()
        End Sub
        Public Function Filter() As ConfigCollection
          ' Walks backwards so that removing an item does not shift the ones not yet checked.
          For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DALVENC.Config = Me(i)
                ' An item is removed on its first failing Equals condition. Other comparison kinds
                ' never remove anything.
                For Each wt As Where In wheres
                  Dim remove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case wt.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, wt.ParameterValue) Then
                                  remove = True
                                End If
                            Case Else
                                'other 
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
