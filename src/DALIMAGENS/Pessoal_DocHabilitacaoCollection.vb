' Holds a list of Pessoal_DocHabilitacao records and narrows it in memory against the where
' conditions the SubSonic list already carries.
Option Explicit On
Option Strict On
Imports SubSonic

Namespace LorroTix.DALIMAGENS
    <Serializable()> _
    Public Class Pessoal_DocHabilitacaoCollection
        Inherits ActiveList(Of Pessoal_DocHabilitacao, Pessoal_DocHabilitacaoCollection)

        Public Sub New()
        End Sub

#Region "Query Accessor"
        Public Function Filter() As Pessoal_DocHabilitacaoCollection
            ' Walks backwards so that removing an item does not shift the items still to be
            ' visited; the same, smaller collection is returned.
            For index As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Pessoal_DocHabilitacao = (Me(index))
                For Each test As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' IgnoreCase lets a where column match a property whose name differs only in
                    ' case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals is tested, and any other comparison never removes an item.
                        ' For example, an Equals test for 3 drops an item whose value is 4.
                        Select Case test.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, test.ParameterValue) Then remove = True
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
