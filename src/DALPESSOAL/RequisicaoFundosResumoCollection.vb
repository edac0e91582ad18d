' Holds a SubSonic list of RequisicaoFundosResumo items, with a Filter that prunes loaded items in
' memory by reflection against the list's Equals conditions.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Collections.Generic
Imports System.CodeDom.Compiler
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
#Region " RequisicaoFundosResumoCollection "
    <Serializable()> _
    Public Class RequisicaoFundosResumoCollection
        Inherits ActiveList(Of RequisicaoFundosResumo, RequisicaoFundosResumoCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Scans backwards and removes an item at its first failed Equals condition. Other
        ''' comparisons are ignored, and the same collection is returned so calls can chain.
        ''' </summary>
        Public Function Filter() As RequisicaoFundosResumoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As RequisicaoFundosResumo = Me(i)
                For Each [where] As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' ColumnName must match a public property name, ignoring case.
                    Dim pi As PropertyInfo = item.GetType().GetProperty([where].ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        If [where].Comparison = SubSonic.Comparison.Equals Then
                            ' Types must match as well: a Long where value never equals an Integer
                            ' property, so such an item is removed.
                            If Not Object.Equals(val, [where].ParameterValue) Then
                                remove = True
                            End If
                        End If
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
#End Region

End Namespace
