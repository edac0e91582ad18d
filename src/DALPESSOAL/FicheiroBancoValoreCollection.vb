Namespace LorroTix.DALPESSOAL
<Serializable()>
Public Class FicheiroBancoValoreCollection
        Inherits SubSonic.ActiveList(Of FicheiroBancoValore, FicheiroBancoValoreCollection)
	Public Sub New()
		MyBase.New()
    End Sub

    Public Function Filter() As FicheiroBancoValoreCollection

        'For Simplicity, ignoring case, just match the Column Name
        'with a property name and we're good.

        'We'll loop backwards through the List
        'And remove items that don't match our filter
        'this is the simplest and surest way to handle this

        For x As Integer = Me.Count - 1 To 0 Step -1

            Dim obj As FicheiroBancoValore = Me(x)

            'loop through the where clause
            For Each w As SubSonic.Where In Me.wheres
                Dim removeItem As Boolean = False
                'see if it's a property of our object
                'if not, do nothing
                Dim pi As System.Reflection.PropertyInfo = obj.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi IsNot Nothing AndAlso pi.CanRead Then

                    Dim val As Object = pi.GetValue(obj, Nothing)
                    ' Only Equals clauses filter; other comparisons keep the record.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals also compares types, so an Integer 5 against a Long 5
                            ' is unequal and drops the record.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                removeItem = True
                            End If
					End Select

                End If

                'if this property is in the IN, remove it
                If removeItem Then
                    Me.Remove(obj)
                    ' The record is already removed, so skip its remaining clauses rather than
                    ' remove it again.
                    Exit For
                End If

            Next
        Next

        ' Filtering happens in place; the same instance is returned.
        Return Me


    End Function


End Class
End Namespace
