' Provides the typed in-memory collection for Meta records. Its Filter method prunes loaded items
' against the collection's wheres list, removes each item that fails an Equals condition, and
' returns the same, changed collection.
Imports InovarMais.Core
Imports System
Imports System.Collections.Generic
Imports System.Runtime.SerializationInfo
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports System.Security.Permissions

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Strongly-typed collection for the Meta class.
    ''' </summary>
    <Serializable()> _
    Public Class MetaCollection
        Inherits ActiveList(Of Meta, MetaCollection)
        Public Sub New()
        End Sub


        Public Function Filter() As MetaCollection
            ' The loop walks backward so that removing an item does not shift indices that have
            ' not been visited yet.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Meta = Me(i)
                For Each Where As SubSonic.Where In wheres
                    Dim remove As Boolean = False

                    'build a method to handle each comparison
                    'remember -- this is a looping structure - 
                    'don't put a return value inside it

                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName)
                    ' The property lookup is case-sensitive. A condition naming no public property
                    ' is skipped, so it removes nothing.
                    If prop IsNot Nothing AndAlso prop.CanRead Then
                        Dim value As Object = prop.GetValue(item, Nothing)

                        Select Case Where.Comparison
                            Case Comparison.Equals
                                ' Only Equals conditions remove items; other comparisons are
                                ' ignored.
                                If Not Object.Equals(value, Where.ParameterValue) Then
                                    remove = True
                                End If

                            Case Else

                        End Select
                    End If

                    If remove Then
                        Me.Remove(item)


                        Exit For

                    End If


                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
