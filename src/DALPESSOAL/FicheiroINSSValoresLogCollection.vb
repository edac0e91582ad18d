' Holds a serializable list of FicheiroINSSValoresLog records. Its Filter method prunes the list
' in place, keeping only items whose properties match every Equals condition in wheres.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports SubSonic.Extensions
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    <System.Serializable()> _
    Public Class FicheiroINSSValoresLogCollection
        Inherits ActiveList(Of FicheiroINSSValoresLog, FicheiroINSSValoresLogCollection)
	    
        Public Function Filter() As FicheiroINSSValoresLogCollection
            ' Walks backwards so that removing an item does not shift the indices still to be
            ' visited.
            for i as Integer = Count - 1 to 0 Step -1
                Dim item as FicheiroINSSValoresLog = Me(i)
                for each Where As Where in wheres
                    Dim match as Boolean = False
                    ' The lookup ignores case, so the column name "CODIGO" would resolve to a
                    ' property named Codigo.
                    Dim pi as System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals comparisons can set match; any other comparison kind never
                        ' removes an item.
                        Select Case Where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, Where.ParameterValue) Then
                                    match = True
                                End If
                        End Select
                    End If
                    
                    if match then
                        Me.Remove(item)
                        ' Once the item is removed, its remaining conditions are not checked.
                        Exit For
                    End If
                Next
            Next
            ' The same instance is returned after being changed, so the caller's list is pruned
            ' too.
            Return Me
        End Function
        
	End Class
End Namespace
