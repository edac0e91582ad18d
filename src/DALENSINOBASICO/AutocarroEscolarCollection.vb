' Strongly typed list of AutocarroEscolar records whose Filter narrows the already loaded items in
' memory against the collection's where conditions, reading each condition's column as a public
' property found by case-insensitive name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Strongly-typed collection for the AutocarroEscolar class.
    ''' </summary>
    <Serializable> _
    Public Class AutocarroEscolarCollection
        Inherits ActiveList(Of AutocarroEscolar, AutocarroEscolarCollection)
        Public Sub New()
        End Sub

        Public Function Filter() As AutocarroEscolarCollection
            ' Walks backwards so removing an item does not shift the indexes still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As AutocarroEscolar = Me(i)

                For Each wh As Where In wheres
                    Dim isMatch As Boolean = False
                    Dim compareTo As PropertyInfo = item.[GetType]().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If compareTo.CanRead Then
                        Dim val As Object = compareTo.GetValue(item, Nothing)

                        Select Case wh.Comparison

                            Case SubSonic.Comparison.Equals
                                ' Only Equals conditions are checked: an item whose property
                                ' differs from the parameter is removed, so a where of FK = 3
                                ' keeps only items holding 3; other comparison kinds never remove
                                ' anything.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If

                    If isMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function

    End Class

End Namespace
