' Represents a SubSonic list of EmpresaLocalEntrada items, with one extra method that filters the
' already loaded items in memory. The method applies the list's own where conditions to those
' items instead of querying the database again.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Reflection

Namespace LorroTix.DALSASE
''' <summary>
''' A class which represents the EmpresaLocalEntrada view in the Record database.
''' </summary>
<Serializable> _
Public Class EmpresaLocalEntradaCollection
    Inherits ActiveList(Of EmpresaLocalEntrada, EmpresaLocalEntradaCollection)
	    ''' <summary>
	    ''' Changes this collection in place and returns the same instance. An item is kept when
	    ''' every Equals condition matches; any other comparison type never removes an item.
	    ''' </summary>
	    Public Function Filter() As EmpresaLocalEntradaCollection
            ' Walks backwards so that removing an item does not shift the indexes of items not yet
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As EmpresaLocalEntrada = Me(i)
                For Each where As Where In wheres
                    Dim remove As Boolean = False
                    ' ColumnName must match a public property of EmpresaLocalEntrada, case ignored.
                    Dim p As PropertyInfo = item.GetType().GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        Dim value As Object = p.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares types, so a property holding the
                                ' Integer 5 does not match a parameter holding the Long 5, and
                                ' that item is removed.
                                If Not Object.Equals(value, where.ParameterValue) Then
                                    remove = True
                                End If

                            Case Else
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' After a removal, the remaining conditions are skipped, because the item
                        ' is already gone.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

End Class
End Namespace
