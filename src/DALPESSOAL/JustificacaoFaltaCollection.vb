' Provides a typed list of JustificacaoFalta records with an in-memory Filter. The filter drops
' items that fail the collection's where conditions, reading each condition's column as a public
' property by reflection.
Imports System.Collections.Generic
Imports System.Reflection
Imports SubSonic
Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Strongly-typed collection for the JustificacaoFalta class.
    ''' </summary>
    <Serializable()>
    Public Class JustificacaoFaltaCollection
        Inherits ActiveList(Of JustificacaoFalta, JustificacaoFaltaCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As JustificacaoFaltaCollection


            ' Walking from the last index down means a removal never shifts items that are still
            ' to be checked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As JustificacaoFalta = Me(i)
                For Each where As Where In wheres
                   
                    Dim remove As Boolean = False

                    ' ColumnName must match a public property name of JustificacaoFalta, ignoring
                    ' case.
                    Dim propInfo As PropertyInfo = item.GetType().GetProperty(where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; a condition with any other
                        ' comparison leaves it in place.
                        Select Case where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once removed, the item is not tested against the remaining conditions.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

End Namespace
