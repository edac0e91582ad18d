' Provides a strongly typed SubSonic list of FichaApoio records. Its Filter method reduces the
' loaded list in place: it walks backwards and removes each record that fails one of the list's
' Equals where conditions.
Imports SubSonic
Imports SubSonic.Utilities
Imports LorroTix

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the FichaApoio class.
    ''' </summary>
    <Serializable()>
    Public Class FichaApoioCollection
        Inherits ActiveList(Of FichaApoio, FichaApoioCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns this same collection after filtering. Conditions other than Equals never remove
        ''' a record.
        ''' </summary>
        Public Function Filter() As FichaApoioCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FichaApoio = Me(i)
                For Each w As SubSonic.Where In Me.wheres
                    Dim isMatch As Boolean = False
                    ' The property is looked up by the condition's column name without regard to
                    ' case, among public instance properties only.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Dim comp As SubSonic.Comparison = w.Comparison
                        Select Case comp
                            Case SubSonic.Comparison.Equals
                                ' A value different from the condition's parameter flags the
                                ' record. For example, Ativo = True removes every record whose
                                ' Ativo is not True.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If
                    If isMatch Then
                        Me.Remove(item)
                        ' After removing the record, the loop skips that record's remaining
                        ' conditions.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function

    End Class
End Namespace
