' Holds a strongly typed list of SintesesDominiosFinal records and narrows it in place. Filter
' drops each item whose property, looked up by column name ignoring case, fails an Equals
' condition from the inherited wheres list.
Option Explicit On 

Imports System
Imports SubSonic
Imports System.Data
Imports System.Web
Imports System.Reflection
Imports System.ComponentModel.DataAnnotations
Imports Observer
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the SintesesDominiosFinal class.
    ''' </summary>
    <Serializable()> _
    Public Class SintesesDominiosFinalCollection
        Inherits ActiveList(Of SintesesDominiosFinal, SintesesDominiosFinalCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As SintesesDominiosFinalCollection
            ' Walks from the last index down, so removing an item never shifts positions still to
            ' visit; an empty list skips the loop.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As SintesesDominiosFinal = Me(i)
                For Each whereItem As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim property1 As PropertyInfo = item.[GetType]().GetProperty(whereItem.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If property1.CanRead Then
                        Dim val As Object = property1.GetValue(item, Nothing)
                        ' Only Equals comparisons act; any other comparison keeps the item.
                        Select Case whereItem.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, whereItem.ParameterValue) Then
                                    removeItem = True
                                End If
                                Exit Select

                        End Select
                    End If

                    If removeItem Then
                        Me.Remove(item)
                        ' One failed condition is enough, so remaining conditions for this item
                        ' are skipped.
                        Exit For
                    End If
                Next
            Next

            ' Returns this same instance, already changed.
            Return Me
        End Function

    End Class

End Namespace
