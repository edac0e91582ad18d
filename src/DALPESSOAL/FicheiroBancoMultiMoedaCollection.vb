' Holds FicheiroBancoMultiMoeda records as a SubSonic ActiveList and can narrow an already loaded
' list in memory. Filter removes every item that fails an equality condition in the collection's
' wheres, then returns the same collection rather than a copy.
Option Explicit On
Imports System
Imports SubSonic
Imports System.Collections.Generic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the FicheiroBancoMultiMoeda class.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroBancoMultiMoedaCollection
        Inherits ActiveList(Of FicheiroBancoMultiMoeda, FicheiroBancoMultiMoedaCollection)

        Public Function Filter() As FicheiroBancoMultiMoedaCollection
            ' Walking from the last index to the first keeps the positions of unvisited items
            ' valid while items are being removed.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FicheiroBancoMultiMoeda = Me(i)
                For Each whereClause As Where In Me.wheres
                    Dim Remove As Boolean = False

                    ' GetProperty matches by name, ignoring case, so each condition's ColumnName
                    ' must equal a public property name of FicheiroBancoMultiMoeda apart from case.
                    Dim _propInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If _propInfo.CanRead Then
                        Dim val As Object = _propInfo.GetValue(item, Nothing)

                        ' Only Comparison.Equals is checked here; conditions with any other
                        ' comparison leave the item in place.
                        Select Case whereClause.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, whereClause.ParameterValue) Then
                                    Remove = True
                                End If
                        End Select
                    End If

                    If Remove Then
                        Me.Remove(item)
                        ' One failed condition is enough to remove the item, so the remaining
                        ' conditions are skipped for it.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function

    End Class
End Namespace
