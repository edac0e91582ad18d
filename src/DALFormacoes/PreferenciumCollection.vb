' Holds a loaded list of Preferencium records and can re-apply the collection's own where
' conditions in memory. Filter walks the list and removes each item that fails an Equals
' condition, reading the property named by the condition through reflection.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALFormacoes
    <Serializable()> _
    Public Class PreferenciumCollection
        Inherits ActiveList(Of Preferencium, PreferenciumCollection)
        
        Public Sub New()
        End Sub
        
        ''' <summary>
        ''' Walks backwards, so removing item i does not shift the indexes still to be visited. Only
        ''' Comparison.Equals conditions can remove an item. Property lookup ignores case, so a
        ''' condition's column name matches its property whatever the casing. Returns the same
        ''' collection, not a copy.
        ''' </summary>
        Public Function Filter() As PreferenciumCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Preferencium = Me(i)
                For Each column As SubSonic.Where In wheres
                    Dim shouldRemove As Boolean = False
                    Dim prop = item.[GetType]().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim compareTo As Object = prop.GetValue(item, Nothing)
                        Select Case column.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(compareTo, column.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    ' Once the item is removed, its remaining conditions are skipped.
                    If shouldRemove Then
                        Me.Remove(item)
                        'break out of the where, since we've already nuked the object
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
        
    End Class
End Namespace
