' Defines a serializable list of RequisicaoFundo records on SubSonic's ActiveList, with an
' in-memory Filter that drops items failing the collection's stored where conditions. Filter
' changes this same instance and returns it rather than building a new list.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic


Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Collection class that represents the RequisicaoFundo table in the Pessoal Database.
    ''' </summary>
	<Serializable()> _
    Public Class RequisicaoFundoCollection
        Inherits ActiveList(Of DALVENC.RequisicaoFundo, RequisicaoFundoCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>RequisicaoFundoCollection</returns>
        Public Function Filter() As RequisicaoFundoCollection
            ' Walks backwards so removing the current item doesn't shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DALVENC.RequisicaoFundo = Me(i)
                For Each where__1 As Where In Me.wheres
                    Dim isMatch As Boolean = False
                    ' Column names are matched to public instance properties regardless of case.
                    Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(where__1.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals comparisons are evaluated; any other comparison leaves the
                        ' item in the collection.
                        Select Case where__1.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, where__1.ParameterValue) Then
                                    ' Here isMatch flags a mismatch: a condition value of 5
                                    ' against a property value of 3 marks the item for removal.
                                    isMatch = True
                                End If
                        End Select
                    End If
                    If isMatch Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the remaining conditions for this
                        ' item are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class
End Namespace
