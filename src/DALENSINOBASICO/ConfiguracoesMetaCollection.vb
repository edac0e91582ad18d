' Typed SubSonic list of ConfiguracoesMeta records. Its Filter method prunes the loaded items in
' place against the list's stored where clauses and returns the same list.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the ConfiguracoesMeta class.
    ''' </summary>
    <Serializable()> _
    Public Class ConfiguracoesMetaCollection
        Inherits ActiveList(Of ConfiguracoesMeta, ConfiguracoesMetaCollection)

        Public Sub New()

        End Sub

        Public Function Filter() As ConfiguracoesMetaCollection
            Dim index As Integer
            ' Walks the list backwards so that removing an item does not shift the items still to
            ' be visited.
            For index = Me.Count - 1 To 0 Step -1
                Dim item As ConfiguracoesMeta = Me(index)
                For Each w As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals comparisons can remove an item; clauses with any other
                        ' comparison kind keep it.
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once an item is removed, its remaining clauses are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
