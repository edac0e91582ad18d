' Keeps a list of MonitorizacaoCrecheDium records and narrows it in memory: Filter checks each
' item against the inherited wheres and removes failing items from this same list.
Option Strict Off
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Linq
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Collection of MonitorizacaoCrecheDium
    '''</summary>
    <Serializable()> _
    Public Class MonitorizacaoCrecheDiumCollection
        Inherits ActiveList(Of MonitorizacaoCrecheDium, MonitorizacaoCrecheDiumCollection)

        Public Sub New()
        End Sub

#Region "Server-Side Sort/Filter/Page Methods"

        Public Function Filter() As MonitorizacaoCrecheDiumCollection
            ' Counts down so that each removal shifts only positions already visited.
            Dim i As Integer = Me.Count - 1

            Do While i >= 0

                Dim item As MonitorizacaoCrecheDium = Me(i)

                For Each w As Where In Me.wheres

                    Dim match As Boolean = False
                    ' The where's column name is looked up as a property name on the item, so it
                    ' must match the property's spelling, ignoring case.
                    Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim columnValue As Object = prop.GetValue(item, Nothing)
                        ' Only Equals conditions act here; any other comparison leaves match
                        ' False, so the item is kept.
                        Select Case w.Comparison
                            Case Comparison.Equals

                                ' Here match flags a mismatch, so a value of 3 checked against a
                                ' parameter of 5 gets the item removed.
                                If Not Object.Equals(columnValue, w.ParameterValue) Then
                                    match = True
                                End If

                            Case Else

                        End Select
                    End If

                    If match Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the remaining conditions are skipped.
                        Exit For
                    End If
                Next

                i = i - 1
            Loop

            ' Returns this reduced instance, not a copy, so calls can chain.
            Return Me
        End Function


#End Region


    End Class

End Namespace
