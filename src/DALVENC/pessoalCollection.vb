' Typed list of Pessoal records whose Filter method prunes, in place, items failing the inherited
' where conditions, by reading each named column as a property through reflection.
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALVENC
''' <summary>
''' Collection class for the Pessoal table.
''' </summary>
<Serializable> _
Public Class PessoalCollection
    Inherits ActiveList(Of Pessoal, PessoalCollection)
    '''<summary>
    '''Build a new list 
    '''</summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Function Filter() As PessoalCollection
        ' Walks backward so each removal leaves the indexes still to visit unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Pessoal = Me(i)
            For Each where As SubSonic.Where In [wheres]
                Dim bRemove As Boolean = False
                ' Matches the column name to a public instance property, ignoring case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions are tested; any other comparison keeps the item.
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, where.ParameterValue) Then
                                bRemove = True
                            End If
                            Exit Select
                    End Select
                End If
                If bRemove Then
                    Me.Remove(item)
                    ' One failed condition removes the item, so the rest are skipped.
                    Exit For
                End If
            Next
        Next

        ' Returns this same list, now pruned.
        Return Me
    End Function

End Class

End Namespace
