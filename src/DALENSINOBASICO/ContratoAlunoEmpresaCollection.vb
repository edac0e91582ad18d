' Removes, in place, each item that fails any of the collection's Equals conditions in wheres,
' matching each condition's ColumnName to a property of ContratoAlunoEmpresa by reflection.
Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO   
''' <summary>
''' Strongly-typed collection for the ContratoAlunoEmpresa class.
''' </summary>
<Serializable()> _
Public Class ContratoAlunoEmpresaCollection
    Inherits ActiveList(Of ContratoAlunoEmpresa, ContratoAlunoEmpresaCollection)
    Public Function Filter() As ContratoAlunoEmpresaCollection
        
        ' Walks backwards so that removing the current item doesn't shift the indices still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ContratoAlunoEmpresa = Me(i)
            
            For Each condition As Where In wheres
                Dim remove As Boolean = False
                Dim p As PropertyInfo = item.GetType().GetProperty(condition.ColumnName)
                
                If p.CanRead Then
                   Dim compareTo = p.GetValue(item, Nothing)
                   ' Only Comparison.Equals is checked, so an item is never removed under any
                   ' other comparison.
                   Select Case condition.Comparison
                        
                       Case Comparison.Equals
                            If Not (Object.Equals(compareTo, condition.ParameterValue)) Then
                                remove = True
                            End If
                   End Select
                End If
                
                If remove Then
                    Me.Remove(item)
                    ' Once one condition fails the item has been removed, so the remaining
                    ' conditions are skipped.
                    Exit For
                                    
                End If
            Next

        Next

        ' Returns this same filtered instance, not a copy.
        Return Me
    End Function
End Class


End Namespace
