' Holds a list of VencimentosSuplemento records built on SubSonic's ActiveList, and adds Filter,
' which trims the already loaded items in memory against the list's where conditions instead of
' querying again.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Imports System.Web
Imports InovarMais.Core

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Collection of VencimentosSuplemento
    ''' </summary>

    <Serializable()>
    Public Class VencimentosSuplementoCollection
        Inherits ActiveList(Of VencimentosSuplemento, VencimentosSuplementoCollection)

        Public Sub New()

        End Sub

#Region "Weirdo filtering method"

        Public Function Filter() As VencimentosSuplementoCollection
            Dim i As Integer = Me.Count - 1

            ' Walks backwards so removals do not shift indexes still to be visited. An item is
            ' dropped at its first Equals condition whose same-named property, matched ignoring
            ' case, differs from the parameter value. Other comparison kinds never remove
            ' anything.
            For i = Me.Count - 1 To 0 Step -1
                Dim item As VencimentosSuplemento = Me(i)
                For Each w As Where In wheres

                    Dim remove As Boolean = False
                    Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If propInfo.CanRead Then

                        Dim itemValue As Object = propInfo.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(itemValue, w.ParameterValue) Then
                                    remove = True
                                End If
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

#End Region

    End Class

End Namespace
