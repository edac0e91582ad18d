' Narrows a collection of TabelaIR records in place, dropping each record whose property, looked
' up by the condition's column name through reflection, differs from an equality condition's
' value.
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for TabelaIR
    ''' </summary>
    <Serializable()>
    Public Class TabelaIRCollection
        Inherits ActiveList(Of DALVENC.TabelaIR, TabelaIRCollection)

        Public Function Filter() As TabelaIRCollection


            ' Walks from the last index down so that removing an item never shifts positions still
            ' to be visited; with three items, index 2 is checked before 1 and 0.
            For i As Integer = (Me.Count - 1) To 0 Step -1
                Dim obj As DALVENC.TabelaIR = Me(i)
                For Each item As [Where] In wheres

                    Dim remove As Boolean = False

                    Dim prop As System.Reflection.PropertyInfo = obj.[GetType]().GetProperty(item.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(obj, Nothing)

                        ' Only Equals conditions can drop a record; any other comparison leaves it
                        ' in place.
                        Select Case item.Comparison


                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, item.ParameterValue) Then
                                    remove = True
                                End If



                        End Select

                    End If

                    If remove Then
                        Me.Remove(obj)
                        ' One failed condition is enough, so the remaining conditions for this
                        ' record are skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same instance, now with the rejected records removed.
            Return Me
        End Function

    End Class

End Namespace
