' Holds ArmazemLeiteEscolarUtilizador records in a SubSonic ActiveList and narrows an already
' loaded list in memory with Filter.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the ArmazemLeiteEscolarUtilizador class.
''' </summary>
<Serializable()> _
Public Class ArmazemLeiteEscolarUtilizadorCollection
    Inherits ActiveList(Of ArmazemLeiteEscolarUtilizador, ArmazemLeiteEscolarUtilizadorCollection)
    
    ''' <summary>
    ''' Removes in place each item failing any Equals condition in wheres, ignores other
    ''' comparisons, and returns this same instance.
    ''' </summary>
    Public Function Filter() As ArmazemLeiteEscolarUtilizadorCollection
        ' Iterating backward keeps unvisited indices valid as items are removed.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As ArmazemLeiteEscolarUtilizador = Me(i)
            
            For Each where As SubSonic.Where In wheres
                Dim remove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals needs the same runtime type, so an Int64 condition
                            ' never matches an Integer property.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                            
                            Exit Select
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
