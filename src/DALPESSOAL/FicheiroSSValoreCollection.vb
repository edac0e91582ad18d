' Narrows a loaded list of FicheiroSSValore records in memory, keeping only the items whose
' properties equal the values in the list's where conditions. Filter reads each condition's column
' by reflection and removes failing items from the list itself.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL
#Region "FicheiroSSValores"
    ''' <summary>
    ''' Strongly-typed collection for the FicheiroSSValore class.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroSSValoreCollection
        Inherits ActiveList(Of FicheiroSSValore, FicheiroSSValoreCollection)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria.  This is an in-memory filter
        ''' </summary>
        ''' <returns>FicheiroSSValoreCollection</returns>
        Public Function Filter() As FicheiroSSValoreCollection
            ' Walking from the last index down means a removal never shifts an item that is still
            ' to be checked.
            Dim i As Integer = Me.Count - 1

            Do While i >= 0
                Dim o As FicheiroSSValore = Me(i)
                ' An item must pass every condition; the first one it fails removes it and ends
                ' the inner loop.
                For Each w As SubSonic.Where In Me.wheres

                    Dim bRemove As Boolean = False
                    ' The property lookup ignores case, so a condition on "mes" reads the Mes
                    ' property.
                    Dim pi As PropertyInfo = o.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(o, Nothing)
                        ' Only Equals conditions can remove an item; any other comparison keeps
                        ' it.
                        Select Case w.Comparison

                            Case SubSonic.Comparison.Equals
                                ' Object.Equals also compares the boxed types, so an Integer 3
                                ' never equals a Long 3.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    bRemove = True
                                End If

                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(o)
                        Exit For
                    End If

                Next
                i -= 1
            Loop

            ' The same list is returned, already narrowed.
            Return Me

        End Function

    End Class
#End Region

End Namespace
