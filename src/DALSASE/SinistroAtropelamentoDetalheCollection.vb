' Lets a list of SinistroAtropelamentoDetalhe records be narrowed in memory by its Equals Where
' clauses. Filter walks the items from last to first, drops any item whose property value differs
' from a clause's value, and returns the same list.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALSASE
#Region "SinistroAtropelamentoDetalheCollection"
    <Serializable()> _
    Public Class SinistroAtropelamentoDetalheCollection
        Inherits ActiveList(Of SinistroAtropelamentoDetalhe, SinistroAtropelamentoDetalheCollection)

        Public Function Filter() As SinistroAtropelamentoDetalheCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As SinistroAtropelamentoDetalhe = Me(i)
                For Each test As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' Unlike the Filter on SinistroAcompanhamentoAlunoCollection, this lookup
                    ' ignores case, so a clause column name only needs to match the property name
                    ' letter for letter.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Select Case test.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, test.ParameterValue) Then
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

    End Class
#End Region

End Namespace
