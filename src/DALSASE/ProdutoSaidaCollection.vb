' Defines a list type for ProdutoSaida records whose Filter method removes, in place, every item
' whose property value fails any Equals where clause, then returns the same list.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
<Serializable()> _
Public Class ProdutoSaidaCollection
    Inherits ActiveList(Of ProdutoSaida, ProdutoSaidaCollection)

#Region "Constructors"

    Public Sub New()
    End Sub

#End Region

#Region "Custom Methods"

    Public Function Filter() As ProdutoSaidaCollection
        ' The backward walk keeps each removal from shifting indices that have not been visited
        ' yet.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ProdutoSaida = Me(i)
            For Each col As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' The lookup ignores case, so a database column name finds the property of the
                ' same spelling.
                Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propertyInfo.CanRead Then
                    Dim val As [Object] = propertyInfo.GetValue(item, Nothing)
                    ' Only Equals clauses can remove an item; clauses with other comparisons are
                    ' passed over.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If (Not [Object].Equals(val, col.ParameterValue)) Then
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

#End Region

End Class

End Namespace
