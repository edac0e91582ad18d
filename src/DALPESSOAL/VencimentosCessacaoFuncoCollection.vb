' Holds VencimentosCessacaoFunco records and adds an in-memory Filter. Filter prunes the list in
' place against the inherited Where conditions, finding each condition's column as a public
' property by case-insensitive reflection.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the VencimentosCessacaoFunco class.
	''' </summary>
  <Serializable()> _
	Public Class VencimentosCessacaoFuncoCollection
	Inherits ActiveList(Of VencimentosCessacaoFunco, VencimentosCessacaoFuncoCollection)
	Public Sub New()
	End Sub

        ''' <summary>
        ''' Iterates from the end so that Remove does not skip unvisited items. A record goes at the
        ''' first Equals condition whose value differs by Object.Equals, which also requires
        ''' matching types. Conditions with any other comparison never remove a record. The list
        ''' itself is returned, not a copy.
        ''' </summary>
        Public Function Filter() As VencimentosCessacaoFuncoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencimentosCessacaoFunco = Me(i)
                For Each w As Where In wheres
                    Dim shouldRemove As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    shouldRemove = True
                                End If
                            Case Else
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

	End Class
End Namespace
