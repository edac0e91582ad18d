' Holds PlanoAplicacaoVerbasLOG records and narrows the list in place against its where
' conditions. Filter reads each condition's named property by reflection and drops items that fail
' an equality test.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Linq
Imports SubSonic

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    '''Controlled collection for PlanoAplicacaoVerbasLOG
    ''' </summary>
    <Serializable> _
    Public Class PlanoAplicacaoVerbasLOGCollection
        Inherits ActiveList(Of PlanoAplicacaoVerbasLOG, PlanoAplicacaoVerbasLOGCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As PlanoAplicacaoVerbasLOGCollection
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PlanoAplicacaoVerbasLOG = Me(i)
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    ' The property is matched to the condition's column name ignoring case, so a
                    ' condition on a column such as Ano finds the Ano property.
                    Dim prop As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim propValue As Object = prop.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; any other comparison leaves
                        ' it in the list.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(propValue, w.ParameterValue) Then
                                    remove = True
                                End If
                                Exit Select
                        End Select
                    End If
                    ' The first failing condition removes the item and stops checking it. The
                    ' same, now shorter, list is returned.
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
