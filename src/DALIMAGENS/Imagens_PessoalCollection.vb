' Holds a list of Imagens_Pessoal items. Its Filter applies the list's where clauses in memory,
' from the last item to the first, and removes each item whose property, found by the clause's
' column name ignoring case, is not equal to the value of an Equals clause.
Imports SubSonic

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed collection for the Imagens_Pessoal class.
''' </summary>
<Serializable()> _
Public Class Imagens_PessoalCollection
    Inherits ActiveList(Of Imagens_Pessoal, Imagens_PessoalCollection)
    Public Function Filter() As Imagens_PessoalCollection
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As Imagens_Pessoal = Me(i)
            For Each clause As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' There is no second lookup with an X suffix here, so a clause whose name matches
                ' no readable property leaves every item in place.
                Dim _prop = item.GetType().GetProperty(clause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If _prop IsNot Nothing AndAlso _prop.CanRead Then
                    Dim val = _prop.GetValue(item, Nothing)
                    Select Case clause.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, clause.ParameterValue) Then shouldRemove = True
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
