' Provides a typed list of TipoDiscriminacaoDespesa records whose Filter method trims already
' loaded items in memory against the list's where conditions. Filter walks the list from the end
' and reads each condition's column as a property through reflection. It removes an item at its
' first failed equality test and returns the same list.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the TipoDiscriminacaoDespesa class.
''' </summary>
<Serializable()> _
Public Class TipoDiscriminacaoDespesaCollection
    Inherits ActiveList(Of TipoDiscriminacaoDespesa, TipoDiscriminacaoDespesaCollection)
    Public Sub New()

    End Sub
    Public Function Filter() As TipoDiscriminacaoDespesaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoDiscriminacaoDespesa = Me(i)
            For Each w As Where In wheres
                Dim bln As Boolean = False
                Dim val As Object
                ' The lookup ignores case and matches public instance properties, so a ColumnName
                ' that differs from the property name only in letter case still finds it, unlike
                ' the case-sensitive lookup in TipoCircuitoCollection.
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    val = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then bln = True
                    End Select
                End If
                If bln Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

End Namespace
