' Filters the collection in place, removing each item whose value differs from the parameter of
' any Equals where-condition in the collection's wheres. The column is read by reflection from a
' public instance property of the same name, with case ignored. Other comparison kinds never
' remove an item.
Imports SubSonic
Imports System

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Coleção de objetos da classe LinhaMatriculaNotasModulo
    ''' </summary>
    <Serializable()> _
    Public Class LinhaMatriculaNotasModuloCollection
        Inherits ActiveList(Of LinhaMatriculaNotasModulo, LinhaMatriculaNotasModuloCollection)

        ''' <summary>
        ''' Filtra e retorna a coleção
        ''' </summary>
        ''' <returns>LinhaMatriculaNotasModuloCollection</returns>
        Public Function Filter() As LinhaMatriculaNotasModuloCollection
            ' Walking from the last index down keeps the indexes of items not yet visited valid
            ' after a removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim o As LinhaMatriculaNotasModulo = Me(i)
                For Each wc As SubSonic.Where In Me.wheres
                    Dim darow As Boolean = False
                    Dim pi As Reflection.PropertyInfo = o.GetType.GetProperty(wc.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(o, Nothing)
                        Select Case wc.Comparison
                            Case Is = Comparison.Equals
                                If Not Object.Equals(val, wc.ParameterValue) Then
                                    darow = True
                                End If
                        End Select
                    End If
                    ' One failed condition is enough to drop the item, and its remaining
                    ' conditions are skipped.
                    If darow Then
                        Me.Remove(o)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same instance after the filtering, not a copy.
            Return Me
        End Function
    End Class
End Namespace
