' An in-memory list of EquipaPedagogicaSintese records whose Filter drops loaded items that fail
' the list's Where conditions, matched by reflection on property names.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    <Serializable()> _
    Public Class EquipaPedagogicaSinteseCollection
        Inherits ActiveList(Of EquipaPedagogicaSintese, EquipaPedagogicaSinteseCollection)

        Public Sub New()
        End Sub
		
		#Region "Filter"
         'Filtra manualmente colecao com objetos Where
        Public Function Filter() As EquipaPedagogicaSinteseCollection
            'itera por collecao objectos em memória (inverso)
            For i As Integer = Count - 1 To 0 Step -1
                ' Walking backwards means Remove only shifts items already visited.
                Dim item As EquipaPedagogicaSintese = Me(i)
                'compara objetos
                For Each w As Where In wheres
                    Dim removeItem As Boolean = False
                    ' ColumnName must be a public property name of the item, found by
                    ' GetProperty's case-sensitive lookup.
                    Dim property1 As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName)
                    If property1.CanRead Then
                        Dim val As Object = property1.GetValue(item, Nothing)

                        ' Only Equals is checked, using Object.Equals; any other comparison keeps
                        ' the item.
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    'remove objeto?
                    If removeItem Then
                        Remove(item)
                        ' One failed condition removes the item, and the remaining conditions are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same list, now filtered in place.
            Return Me
        End Function
         #End Region
    End Class
End Namespace
