' Holds a typed, serializable list of AlunosTransportado records with an in-memory Filter. Filter
' applies the list's wheres criteria through reflection. It keeps only the items whose properties
' equal every Equals criterion and returns the same, now reduced, list.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Linq
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web


Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the AlunosTransportado class.
''' </summary>
<Serializable()> _
Public Class AlunosTransportadoCollection
    Inherits ActiveList(Of AlunosTransportado, AlunosTransportadoCollection)    
    
    Public Sub New()
    
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>AlunosTransportadoCollection</returns>
    Function Filter() As AlunosTransportadoCollection
        ' Iterates backwards so removals do not skip items.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As AlunosTransportado = Me(i)
            For Each ett As SubSonic.Where In Me.wheres
                Dim isMatch As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = obj.GetType().GetProperty(ett.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(obj, Nothing)
                    Select Case ett.Comparison
                        Case Comparison.Equals
                            ' A differing value marks the item for removal. The Object.Equals
                            ' comparison is type-sensitive, so a boxed Long never equals an
                            ' Integer property.
                            If Not Object.Equals(val, ett.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(obj)
                    ' Once the item is removed, no further criteria are checked for it.
                    Exit For
                End If
            Next
        Next
        Return Me
    
    End Function
    
End Class
End Namespace
