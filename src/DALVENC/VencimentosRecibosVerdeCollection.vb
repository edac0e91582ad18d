' Supplies VencimentosRecibosVerdeCollection, a SubSonic list of VencimentosRecibosVerde records
' with an in-memory filter over its where clauses.
Imports System
Imports System.Data
Imports InovarMais.Core

Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
	''' <summary>
  ''' Strongly-typed collection for the VencimentosRecibosVerde class.
  ''' </summary>
  <Serializable()> _
	Public Class VencimentosRecibosVerdeCollection
			Inherits ActiveList(Of VencimentosRecibosVerde, VencimentosRecibosVerdeCollection)
		Public Sub New()

    End Sub

    ''' <summary>
    ''' Removes, in place and walking backwards, each item whose property named by an Equals clause
    ''' differs from the clause value, compared by Object.Equals, so types must match; other
    ''' comparisons keep items, and this same list is returned.
    ''' </summary>
    Public Function Filter() As VencimentosRecibosVerdeCollection
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim item As VencimentosRecibosVerde = Me(i)
        For Each w As Where In wheres
          Dim remove As Boolean = False
          Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
          If prop.CanRead Then
            Dim val As Object = prop.GetValue(item, Nothing)
            Select Case w.Comparison
              Case Comparison.Equals
                If Not Object.Equals(val, w.ParameterValue) Then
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
