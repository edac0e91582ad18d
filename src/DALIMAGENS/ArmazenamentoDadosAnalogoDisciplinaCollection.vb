' Filters a typed in-memory list of ArmazenamentoDadosAnalogoDisciplina records against the where
' conditions stored on the list, removing items in place.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed collection for the ArmazenamentoDadosAnalogoDisciplina class.
''' </summary>
<Serializable()> _
Public Class ArmazenamentoDadosAnalogoDisciplinaCollection
    Inherits ActiveList(Of ArmazenamentoDadosAnalogoDisciplina, ArmazenamentoDadosAnalogoDisciplinaCollection)
    
    Public Function Filter() As ArmazenamentoDadosAnalogoDisciplinaCollection
        ' Walks backwards so removing an item never shifts the indexes still to be visited; the
        ' same list is changed and then returned.
        For i As Integer = Me.Count - 1 To 0 Step -1            
            Dim item As ArmazenamentoDadosAnalogoDisciplina = Me(i)
            
            For Each condition As [Where] In wheres
                Dim shouldRemove As Boolean = False
                ' Matches the condition's column name to a public instance property, ignoring
                ' case, so a column name such as FK_X finds a property named Fk_X.
                Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case condition.Comparison
                
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values including their type, so an
                            ' Integer property never equals a Long or String parameter holding the
                            ' same number.
                            If Not Object.Equals(val, condition.ParameterValue) Then
                                shouldRemove = True
                            End If
                            Exit Select
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' Once the item is removed, its remaining conditions are not checked.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class
End Namespace
