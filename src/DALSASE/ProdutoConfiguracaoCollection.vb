' Holds a list of ProdutoConfiguracao records and narrows it in memory against the where
' conditions held by the base list.
Imports System.Reflection
Imports SubSonic

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Strongly-typed collection for the ProdutoConfiguracao class.
    ''' </summary>
    <Serializable()> _
    Public Class ProdutoConfiguracaoCollection
        Inherits ActiveList(Of ProdutoConfiguracao, ProdutoConfiguracaoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The loop walks from the last index down, so a removal never shifts an item not yet
        ''' visited. An item is dropped once any Equals condition fails, comparing its property
        ''' (found by name, case-insensitively) with the parameter value. Other comparison kinds
        ''' never remove anything.
        ''' </summary>
        Public Function Filter() As ProdutoConfiguracaoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ProdutoConfiguracao = Me(i)
                For Each whereItem As Where In wheres

                    Dim bln As Boolean = False
                    'use reflection to get the property of the object
                    Dim compareTo As Object = Nothing
                    Dim propInfo As PropertyInfo = item.[GetType]().GetProperty(whereItem.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        compareTo = propInfo.GetValue(item, Nothing)

                        Select Case whereItem.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(compareTo, whereItem.ParameterValue) Then
                                    bln = True
                                End If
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
