' Typed SubSonic list of ObservacoesComunicado records with an in-memory Filter. The filter prunes
' items already in the list using the list's Where conditions, matching each condition to a
' property by name through reflection.
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Strongly-typed collection for the ObservacoesComunicado class.
    ''' </summary>
    <Serializable()> _
    Public Class ObservacoesComunicadoCollection
        Inherits ActiveList(Of ObservacoesComunicado, ObservacoesComunicadoCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Walks the list backwards so that removing an item does not shift the indexes still to
        ''' visit. An item is dropped at the first Equals condition whose property value differs
        ''' from the parameter; conditions with other comparisons never remove anything. It returns
        ''' this same list, not a copy.
        ''' </summary>
        Public Function Filter() As ObservacoesComunicadoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ObservacoesComunicado = Me(i)
                For Each Where As Where In wheres
                    Dim shouldRemove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim testValue As Object = pi.GetValue(item, Nothing)
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(testValue, Where.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class


End Namespace
