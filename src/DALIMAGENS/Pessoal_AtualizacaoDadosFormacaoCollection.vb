Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Namespace LorroTix.DALIMAGENS
#Region "Pessoal_AtualizacaoDadosFormacao Collection"

''' <summary>
''' Strongly-typed collection for the Pessoal_AtualizacaoDadosFormacao class .
''' </summary>
<Serializable> _
Public Class Pessoal_AtualizacaoDadosFormacaoCollection
    Inherits ActiveList(Of Pessoal_AtualizacaoDadosFormacao, Pessoal_AtualizacaoDadosFormacaoCollection)
    Public Sub New()
    End Sub

#Region "Filmote"
    ''' <summary>
    ''' Applies the collection's stored wheres in memory, removing from this same instance items
    ''' that do not match, and returns that instance instead of a copy.
    ''' </summary>
    Public Function Filter() As Pessoal_AtualizacaoDadosFormacaoCollection
        'Loop this collection in reverse
        '(by doing this, the deletion won't affect
        'loop order)
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As Pessoal_AtualizacaoDadosFormacao = Me(i)
            For Each column As SubSonic.Where In Me.wheres
                Dim isMatch As Boolean = False

                ' The where's column name must match a public property name of the item; if no
                ' such property exists, _property is Nothing.
                Dim _property As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If _property.CanRead Then
                    Dim columnValue As Object = _property.GetValue(item, Nothing)

                    ' Only Equals comparisons remove items; a where with any other comparison
                    ' keeps every item.
                    Select Case column.Comparison

                        Case SubSonic.Comparison.Equals


                            ' isMatch marks an item for removal: it is set when the property value
                            ' differs from the parameter. A Nothing property value matches only a
                            ' Nothing parameter value.
                            If Not Object.Equals(columnValue, column.ParameterValue) Then
                                isMatch = True
                                Exit Select
                            End If

                    End Select
                End If

                If isMatch Then
                    ' One failing where is enough to remove the item, so the remaining wheres are
                    ' skipped.
                    MyBase.Remove(item)
                    Exit For
                End If

            Next

        Next

        Return Me
    End Function
#End Region
End Class
#End Region

End Namespace
