Option Strict Off
Imports System
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' 	Representa uma colec巫o da tabela de VencimentosTrabalhoNocturno
    ''' Data: 30/09/2014 17:15:50
    ''' </summary>
    <Serializable()>
    Public Class VencimentosTrabalhoNocturnoCollection
        Inherits ActiveList(Of VencimentosTrabalhoNocturno, VencimentosTrabalhoNocturnoCollection)

        Public Sub New()
            MyBase.New()
        End Sub

#Region "Custom Filters"


        ''' <summary>
        ''' 	Filtra uma colec巫o de acordo com as definida atrav辠d SubSonic.Where coleccionadas no m閠odo addWhere.
        ''' </summary>
        Public Function Filter() As VencimentosTrabalhoNocturnoCollection

            ' Walks backwards so that removing the current item does not shift the items still to
            ' be visited.
            For i As Integer = Count - 1 To 0 Step -1
                Dim Item As VencimentosTrabalhoNocturno = Me(i)
                For Each wt As Where In wheres
                    Dim bRemove As Boolean = False
                    ' wt.ColumnName must equal a public property name of the item, ignoring
                    ' case.
                    Dim pItem As System.Reflection.PropertyInfo = Item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pItem.CanRead Then
                        Dim val As Object = pItem.GetValue(Item, Nothing)
                        ' Only Equals conditions are applied. Items are kept whatever any other
                        ' comparison says.
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                ' Equals also compares the boxed types. An Integer 5 does not
                                ' equal a Long 5 parameter, so that item is removed.
                                If Not Object.Equals(val, wt.ParameterValue) Then

                                    bRemove = True

                                End If
                        End Select
                    End If
                    If bRemove Then

                        Me.Remove(Item)

                        ' The item is already gone, so its remaining conditions are skipped.
                        ' Conditions therefore combine with AND.
                        Exit For

                    End If

                Next
            Next
            ' The list is filtered in place; this returns the same instance, not a copy.
            Return Me

        End Function


#End Region

    End Class

End Namespace
