' Provides a SubSonic list of UnidadeFormacaoCurtaDuracao records with an in-memory filter that
' applies the list's where clauses to items already loaded and drops those that fail.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALFormacoes
#Region "TableCollection"
''' <summary>
''' Collection of UnidadeFormacaoCurtaDuracao
''' </summary>
<Serializable()> _
Public Class UnidadeFormacaoCurtaDuracaoCollection
    Inherits ActiveList(Of UnidadeFormacaoCurtaDuracao, UnidadeFormacaoCurtaDuracaoCollection)
    Public Sub New()
    End Sub
    Public Function Filter() As UnidadeFormacaoCurtaDuracaoCollection
        ' Walks backwards so that removing an item does not shift items not yet visited; for
        ' example, with three items, removing index 2 leaves indexes 1 and 0 in place.
        For i as Integer = Me.Count - 1 To 0 Step -1
            Dim item As UnidadeFormacaoCurtaDuracao = Me(i)
            For Each colWhere As Where In wheres
                Dim test As Boolean = False
                Dim compareTo as System.Reflection.PropertyInfo =  item.GetType().GetProperty(colWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A column named like its class, such as UnidadeFormacaoCurtaDuracao, is the property
                ' UnidadeFormacaoCurtaDuracaoX.
                If compareTo Is Nothing Then compareTo = item.GetType().GetProperty(colWhere.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If compareTo.CanRead then
                    Dim val as Object= compareTo.GetValue(item,Nothing)
                    ' Only Equals clauses are evaluated: an item is removed when its property
                    ' value differs from the clause's value, and other comparisons never remove
                    ' anything.
                    Select Case colWhere.Comparison
                        Case SubSonic.Comparison.Equals 
                            If Not Object.Equals(val, colWhere.ParameterValue) then 
                                test = True
                            End If
                    End Select	
                End If
                If test then
                    Me.Remove(item) 
                    ' Once the item is removed, its remaining clauses are skipped.
                    Exit For
                End If
            Next
        Next
        Return me
    End Function    	
End Class
#End Region
End Namespace
