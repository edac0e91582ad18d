Option Strict On
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    ''' Strongly-typed collection for the TipoApoio class.
    ''' </summary>
    <Serializable()> _
    Public Class TipoApoioCollection
        Inherits ActiveList(Of TipoApoio, TipoApoioCollection)

        ''' <summary>
        ''' This works like the other collection filters. It walks backwards, applies only Equals
        ''' wheres matched by property name ignoring case, and removes non-matching items from this
        ''' collection itself.
        ''' </summary>
        Public Function Filter() As TipoApoioCollection
            For i As Integer = Count - 1 To 0 Step -1
                Dim item As TipoApoio = Me(i)
                For Each w As SubSonic.Where In Me.wheres
                    Dim removeItem As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If (pi.CanRead) Then
                        Dim colValue As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' The boxed types must match: an Integer 3 and a Long 3 are not
                                ' equal here.
                                If Not Object.Equals(colValue, w.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class


End Namespace
