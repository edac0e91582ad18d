' Removes, in place, the loaded items that fail the collection's Where criteria, by reading each
' criterion's column as a property through reflection. Only equality criteria can remove an item,
' and the same filtered collection is returned.
Imports System
Imports System.ComponentModel.DataAnnotations
Imports System.Collections.Generic
Imports LorroTix.Dal
Imports System.Linq
Imports SubSonic

Namespace LorroTix.DALVENC

''' <summary>
''' Collection of PessoalOutrasActividade
''' </summary>
<Serializable()>
Public Class PessoalOutrasActividadeCollection
Inherits ActiveList(Of PessoalOutrasActividade, PessoalOutrasActividadeCollection)	
	#Region ".ctors"
	''' <summary>
    ''' Must be called after a Load in order to apply the Where criteria (do not modify)
    ''' </summary>
    Public Function Filter() As PessoalOutrasActividadeCollection
		  ' Walking from the last index down means removing an item never shifts an index still to
		  ' be visited.
		  For index As Integer = Me.Count - 1 To 0 Step -1		
		    Dim item As PessoalOutrasActividade = Me(index)
            For Each where As Where In wheres
                Dim remove As Boolean = False
                ' Looks up the property case-insensitively, so a column named "nome" matches a
                ' property named Nome.
                Dim pi = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type too, so Integer 5 does
                            ' not equal Long 5.
                            If (Not Object.Equals(value, where.ParameterValue)) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once an item is removed, its remaining criteria are skipped.
                    Exit For
                End If
                
            Next
        Next
        ' Returns this same instance so calls can be chained after Load.
        Return Me
    End Function
	
#End Region
End Class
End Namespace
