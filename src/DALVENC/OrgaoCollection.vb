Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Strongly-typed collection for the Orgao class.
    ''' </summary>
    <Serializable()> _
    Public Class OrgaoCollection
        Inherits ActiveList(Of DALPESSOAL.Orgao, OrgaoCollection)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter.
        ''' </summary>
        ''' <returns>OrgaoCollection</returns>
        Public Function Filter() As OrgaoCollection
            ' Walks from the end so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim record As DALPESSOAL.Orgao = Me(i)

                ' Every condition must pass for an item to stay. With no conditions set, nothing
                ' is removed.
                For Each condition As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = record.[GetType]().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim testValue As Object = pi.GetValue(record, Nothing)
                        'only the AND operator is supported: if one test fails, the item fails
                        Select Case condition.Comparison
                            ' Only Equals is tested, and it is type-sensitive: the parameter must
                            ' have the property's own type.
                            Case Comparison.Equals
                                If Not Object.Equals(testValue, condition.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(record)
                        ' Stops after removal, so the item is removed only once.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

End Namespace
