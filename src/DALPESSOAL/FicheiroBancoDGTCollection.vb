Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the FicheiroBancoDGT class.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroBancoDGTCollection
        Inherits ActiveList(Of FicheiroBancoDGT, FicheiroBancoDGTCollection)

        ''' <summary>
        ''' In-memory list of FicheiroBancoDGT records.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>FicheiroBancoDGTCollection</returns>
        Public Function Filter() As FicheiroBancoDGTCollection
            ' Iterates backwards so that removals do not skip items.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FicheiroBancoDGT = Me(i)
                For Each col As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' ColumnName must match a readable property name, ignoring case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        ' Stop checking criteria once the record has been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
