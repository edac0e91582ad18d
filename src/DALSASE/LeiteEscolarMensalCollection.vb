' Holds LeiteEscolarMensal records and narrows them in place, dropping each record whose property
' value differs from an equality condition in the list's where clauses.
Option Explicit On
Option Strict On

Imports SubSonic
Imports System.Data.Common
Imports System.Data
Imports System.Reflection

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' A strongly-typed collection of LeiteEscolarMensal objects.
    ''' </summary>
    <Serializable()> _
    Public Class LeiteEscolarMensalCollection
        Inherits ActiveList(Of LeiteEscolarMensal, LeiteEscolarMensalCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As LeiteEscolarMensalCollection
            ' Walks from the last index down, so removing an item never shifts the positions of
            ' items not yet visited.
            Dim i As Integer = Me.Count - 1
            While i >= 0
                Dim item As LeiteEscolarMensal = Me(i)

                For Each Test As Where In wheres

                    Dim RemoveIt As Boolean = False

                    Dim pi As PropertyInfo = item.GetType().GetProperty(Test.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                    If pi.CanRead Then
                        'CompareTo throws an exception for nulls.
                        'Let's just check for equality
                        Dim val As Object = pi.GetValue(item, Nothing)

                        ' Only Equals conditions can mark an item for removal; any other
                        ' comparison kind leaves it in the list.
                        Select Case Test.Comparison
                            Case Comparison.Equals
                                ' Object.Equals accepts Nothing on either side, so a null property
                                ' matches only a null parameter value.
                                If Not Object.Equals(val, Test.ParameterValue) Then
                                    RemoveIt = True
                                End If
                        End Select
                    End If

                    If RemoveIt Then
                        Me.Remove(item)
                        ' One failed condition is enough, and leaving the loop stops later
                        ' conditions from testing an item already removed.
                        Exit For
                    End If
                Next

                i -= 1
            End While
            ' Returns this same list, now reduced, rather than a new collection.
            Return Me
        End Function

    End Class
End Namespace
